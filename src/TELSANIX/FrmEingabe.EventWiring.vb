' Attaches the form's input event handlers to its editable controls by walking the control tree
' down to three levels below the form. A tagged TextBox whose name does not end in "_" gets four
' handlers, for focus, key and text events. A tagged ComboBox, RadioButton or CheckBox gets one
' selection or check handler. The same four type tests repeat at each level. Only controls already
' in the Controls collections when Set_T_Input_Handler runs are wired, and ones added later get no
' handlers.
Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call subscribes every handler again, so a second call makes each event run its handler
    ''' twice. Call it once, after the form's controls have been created.
    ''' </summary>
    Public Sub Set_T_Input_Handler()
        For Each ctl As Control In Me.Controls
            ' The control's type picks its handlers; only controls with a Tag (their field kind,
            ' see InitializeComponent) get them. A name ending in "_" opts a control out. It then
            ' falls to the Else branch, where only its children are scanned.
            If TypeOf ctl Is TextBox And ctl.Tag IsNot Nothing And ctl.Name.EndsWith("_") = False Then
                ' Typing a character raises KeyPress before TextChanged, so FilterNumericKeyPress
                ' sees each keystroke before UpdateInputState runs. GotFocus and LostFocus bracket
                ' the whole edit.
                With CType(ctl, TextBox)
                    AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                    AddHandler .LostFocus, AddressOf OnInputTextChanged
                    AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                    AddHandler .TextChanged, AddressOf UpdateInputState
                End With
            ElseIf TypeOf ctl Is ComboBox And ctl.Tag IsNot Nothing And ctl.Name.EndsWith("_") = False Then
                ' Only selection changes are wired for combo boxes, so typing into an editable
                ' combo box reaches none of these handlers.
                With CType(ctl, ComboBox)
                    AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                End With
            ElseIf TypeOf ctl Is RadioButton And ctl.Tag IsNot Nothing And ctl.Name.EndsWith("_") = False Then
                With CType(ctl, RadioButton)
                    ' CheckedChanged fires on both the newly checked button and the one it clears
                    ' in the same group, so switching the choice runs this handler twice.
                    AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                End With
            ElseIf TypeOf ctl Is CheckBox And ctl.Tag IsNot Nothing And ctl.Name.EndsWith("_") = False Then
                With CType(ctl, CheckBox)
                    AddHandler .CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                End With
            Else
                ' Only children of other controls are scanned, e.g. panels and group boxes.
                For Each ctl2 As Control In ctl.Controls
                    ' The second level uses the same tests and handlers as above, for controls
                    ' inside a top-level container. A matching control is wired and its own
                    ' children are not examined.
                    If TypeOf ctl2 Is TextBox And ctl2.Tag IsNot Nothing And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, TextBox)
                            AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                            AddHandler .LostFocus, AddressOf OnInputTextChanged
                            AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                            AddHandler .TextChanged, AddressOf UpdateInputState
                        End With
                    ElseIf TypeOf ctl2 Is ComboBox And ctl2.Tag IsNot Nothing And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, ComboBox)
                            AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                        End With
                    ElseIf TypeOf ctl2 Is RadioButton And ctl2.Tag IsNot Nothing And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, RadioButton)
                            AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                        End With
                    ElseIf TypeOf ctl2 Is CheckBox And ctl2.Tag IsNot Nothing And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, CheckBox)
                            AddHandler .CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                        End With
                    Else
                        ' This is the third and last level, and its If has no Else. A TextBox in
                        ' Form > Panel > GroupBox is wired, but one in Form > Panel > GroupBox >
                        ' Panel is never reached.
                        For Each ctl3 As Control In ctl2.Controls
                            If TypeOf ctl3 Is TextBox And ctl3.Tag IsNot Nothing And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, TextBox)
                                    AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                                    AddHandler .LostFocus, AddressOf OnInputTextChanged
                                    AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                                    AddHandler .TextChanged, AddressOf UpdateInputState
                                End With
                            ElseIf TypeOf ctl3 Is ComboBox And ctl3.Tag IsNot Nothing And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, ComboBox)
                                    AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                                End With
                            ElseIf TypeOf ctl3 Is RadioButton And ctl3.Tag IsNot Nothing And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, RadioButton)
                                    AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                                End With
                            ElseIf TypeOf ctl3 Is CheckBox And ctl3.Tag IsNot Nothing And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, CheckBox)
                                    AddHandler .CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                                End With
                            End If
                        Next
                    End If
                Next
            End If
        Next

    End Sub

End Class
End Namespace
