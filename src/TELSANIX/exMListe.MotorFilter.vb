' Fills the motor list of this user control. It empties the result text boxes and builds a filter
' string from the attribute combo boxes. It then fetches matching motors into _motors through
' fMotorListe, and finally sets the scroll bar and the parent caption from the result count.
' _motors, _motorCount and MScroll are written by the fill routine, and the scroll handler later
' forwards the bar position to sItemHohe.
Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class exMListe
    Inherits System.Windows.Forms.UserControl

#Region "Eigenschaften"

    ''' <summary>
    ''' Does nothing until both _isInitialized and _isActive are true; VB's And evaluates both flags
    ''' without short-circuiting.
    ''' </summary>
    Private Sub HandleLayoutChanged(sender As Object, e As System.EventArgs)
        If _isInitialized And _isActive Then Call ms(Me)
    End Sub

    Private Sub HandleScroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs)
        ' Forwards the current bar value to sItemHohe; the fill routine makes the same call with 0
        ' whenever it resets the bar.
        sItemHohe(Me, MScroll.Value)
    End Sub

#End Region

    Public Sub MotorListe_Fill()
        sClear(CType(Me, exMListe))

        Dim i, u, lz As Integer, ctl As Control, txt As TextBox, cmb As ComboBox, set1 As String, Rev As Boolean

        ' Every control tagged 1 is cast to TextBox and emptied, so any control carrying that tag
        ' must be a TextBox or the cast throws.
        For Each ctl In Controls 'Tag=1:MotorListe-Subs
            If CInt(ctl.Tag) = 1 Then
                txt = CType(ctl, TextBox) : txt.Text = ""
            End If
        Next
        MScroll.Visible = False

        ' Each combo tagged 2 adds one clause to set1, with resource 3087 between clauses. An
        ' empty combo sets Rev and leaves the loop, so no search runs and the list stays empty. A
        ' combo showing resource 1182 adds nothing.
        set1 = "" : For Each ctl In Controls 'Tag=2:MotorListe-Attribut
            If CInt(ctl.Tag) = 2 Then
                cmb = CType(ctl, ComboBox) : With cmb : Select Case .Text
                        Case "" : Rev = True : Exit For
                        Case Is <> TextResources.GetResource(1182)
                            If set1 <> "" Then set1 &= TextResources.GetResource(3087)
                            If CStr(.Tag) = TextResources.GetResource(2490) Then
                                ' lz keeps this value as an integer for fMotorListe, so the combo
                                ' text must be numeric.
                                lz = CInt(.Text)
                                set1 &= Typ2Name(.Tag) & TextResources.GetResource(3098) & .Text
                            ElseIf CStr(.Tag) = TextResources.GetResource(2566) Then
                                Dim fff(3) As String
                                fff(0) = TextResources.GetResource(561)
                                fff(1) = TextResources.GetResource(561)
                                fff(2) = TextResources.GetResource(561)
                                ' Splits the text at each 3101 character into fff(0..2), with
                                ' fff(3) collecting the current segment; parts never reached keep
                                ' resource 561. Example with '/' as separator: 'a/b/12' gives
                                ' fff(0)='a', fff(1)='b', fff(2)='12', and u becomes 12.
                                i = 0
                                For j As Integer = 1 To Len(.Text)
                                    If Mid(.Text, j, 1) = TextResources.GetResource(3101) Then
                                        fff(i) = fff(3) : fff(3) = ""
                                        i += 1
                                    Else
                                        fff(3) &= Mid(.Text, j, 1)
                                    End If
                                Next
                                fff(i) = fff(3)
                                u = CInt(fff(3))
                                set1 &= TextResources.GetResource(3104) & fff(0) & TextResources.GetResource(3087)
                                set1 &= TextResources.GetResource(3121) & fff(1) & TextResources.GetResource(3087)
                                set1 &= TextResources.GetResource(3140) & fff(2)
                            Else
                                set1 &= Typ2Name(.Tag) & TextResources.GetResource(3159) & .Text & TextResources.GetResource(3032)
                            End If
                    End Select
                End With
            End If
        Next
        ' Resetting to one element makes UBound return 0 when no search runs.
        ReDim _motors(0)

        If Rev = False Then
            ' Resource 3164 is appended only when sMotorListe returns True; resource 3197 is
            ' always appended before the search.
            If sMotorListe(CType(Me, exMListe)) Then set1 &= TextResources.GetResource(3164)
            set1 &= TextResources.GetResource(3197)
            With AppState.ActiveFan.Vorgabe
                ' One of eight BAUFORM values passes 2, 0, _columnWidth and _scaleFactor.
                ' Otherwise, a positive Rechenart passes MBGmin, MBGmax, 4 and 0, and every other
                ' case passes 0, 0, 2 and 5.
                If .BAUFORM = TextResources.GetResource(3234) Or .BAUFORM = TextResources.GetResource(3241) Or .BAUFORM = TextResources.GetResource(3248) Or .BAUFORM = TextResources.GetResource(3255) Or .BAUFORM = TextResources.GetResource(3262) Or .BAUFORM = TextResources.GetResource(3269) Or .BAUFORM = TextResources.GetResource(1185) Or .BAUFORM = TextResources.GetResource(3276) Then
                    fMotorListe(AppState.OutputService, _motors, set1, AppState.CatalogDataSet.Tables(TextResources.GetResource(2959)), 2, 0, _columnWidth, _scaleFactor, lz, u, .BAUFORM, AppState.HasAdminRights)
                ElseIf .Rechenart > 0 Then
                    fMotorListe(AppState.OutputService, _motors, set1, AppState.CatalogDataSet.Tables(TextResources.GetResource(2959)), .MBGmin, .MBGmax, 4, 0, lz, u, .BAUFORM, AppState.HasAdminRights)
                Else
                    fMotorListe(AppState.OutputService, _motors, set1, AppState.CatalogDataSet.Tables(TextResources.GetResource(2959)), 0, 0, 2, 5, lz, u, .BAUFORM, AppState.HasAdminRights)
                End If
            End With
        End If
        ' The upper bound serves as the count, so index 0 is not counted.
        _motorCount = UBound(_motors)
        ' With zero results the bar is hidden and reset. With more than seven it is shown, its
        ' Maximum is set to the count and it starts at the top. With one to seven it is only
        ' hidden, and neither Value is reset nor sItemHohe called.
        If _motorCount = 0 Then
            MScroll.Maximum = _motorCount
            MScroll.Visible = False
            MScroll.Value = 0
            sItemHohe(CType(Me, exMListe), 0)
        ElseIf _motorCount > 7 Then
            MScroll.Maximum = _motorCount
            MScroll.Visible = True
            MScroll.Value = 0
            sItemHohe(CType(Me, exMListe), 0)
        Else
            MScroll.Visible = False
        End If
        ' The parent's caption shows the count as TextZahl formats it.
        Me.Parent.Text = TextZahl(_motorCount)
    End Sub


End Class

End Namespace
