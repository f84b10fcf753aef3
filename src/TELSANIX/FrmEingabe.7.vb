Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call once per form instance: a second call adds every handler again, so each event would run
    ''' its handler twice.
    ''' </summary>
    Public Sub Set_T_Input_Handler()
        For Each ctl As Control In Me.Controls
            ' A name ending in "_" opts a control out. It then falls to the Else branch, where
            ' only its children are scanned.
            If ctl.Tag = "T" And ctl.Name.EndsWith("_") = False Then
                ' The tag must match the control type, or CType throws InvalidCastException.
                With CType(ctl, TextBox)
                    ' The field width is the second character of the name, e.g. a name like
                    ' "t5Wert" turns "42" into "00042". It must be a digit, or CInt throws. Longer
                    ' text is not cut.
                    .Text = .Text.PadLeft(CInt(.Name.Substring(1, 1)), "0")
                    AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                    AddHandler .LostFocus, AddressOf OnInputTextChanged
                    AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                    AddHandler .TextChanged, AddressOf UpdateInputState
                End With
            ElseIf ctl.Tag = "C" And ctl.Name.EndsWith("_") = False Then
                With CType(ctl, ComboBox)
                    AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                End With
            ElseIf ctl.Tag = "R" And ctl.Name.EndsWith("_") = False Then
                With CType(ctl, RadioButton)
                    AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                End With
            ElseIf ctl.Tag = "B" And ctl.Name.EndsWith("_") = False Then
                With CType(ctl, CheckBox)
                    AddHandler .CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                End With
            Else
                ' Only children of unmarked controls are scanned, e.g. panels and group boxes.
                For Each ctl2 As Control In ctl.Controls
                    If ctl2.Tag = "T" And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, TextBox)
                            .Text = .Text.PadLeft(CInt(.Name.Substring(1, 1)), "0")
                            AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                            AddHandler .LostFocus, AddressOf OnInputTextChanged
                            AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                            AddHandler .TextChanged, AddressOf UpdateInputState
                        End With
                    ElseIf ctl2.Tag = "C" And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, ComboBox)
                            AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                        End With
                    ElseIf ctl2.Tag = "R" And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, RadioButton)
                            AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                        End With
                    ElseIf ctl2.Tag = "B" And ctl2.Name.EndsWith("_") = False Then
                        With CType(ctl2, CheckBox)
                            AddHandler .CheckedChanged, AddressOf OnCheckBoxCheckedChanged
                        End With
                    Else
                        ' The search stops at this third level. Deeper controls get no padding or
                        ' handlers.
                        For Each ctl3 As Control In ctl2.Controls
                            If ctl3.Tag = "T" And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, TextBox)
                                    .Text = .Text.PadLeft(CInt(.Name.Substring(1, 1)), "0")
                                    AddHandler .GotFocus, AddressOf OnNumericTextBoxChanged
                                    AddHandler .LostFocus, AddressOf OnInputTextChanged
                                    AddHandler .KeyPress, AddressOf FilterNumericKeyPress
                                    AddHandler .TextChanged, AddressOf UpdateInputState
                                End With
                            ElseIf ctl3.Tag = "C" And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, ComboBox)
                                    AddHandler .SelectedIndexChanged, AddressOf OnModeSelectionChanged
                                End With
                            ElseIf ctl3.Tag = "R" And ctl3.Name.EndsWith("_") = False Then
                                With CType(ctl3, RadioButton)
                                    AddHandler .CheckedChanged, AddressOf OnRadioButtonCheckedChanged
                                End With
                            ElseIf ctl3.Tag = "B" And ctl3.Name.EndsWith("_") = False Then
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
