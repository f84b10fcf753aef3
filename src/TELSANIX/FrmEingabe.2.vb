Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits Form

    Private Sub LoadFromSettings()


        _lastIndex = AppState.PointCount
        _currentIndex = AppState.MaxPointIndex
        ' Upper bound is PointCount+15, so 17 gives slots 0 to 32; only slots 15 to PointCount are
        ' filled.
        ReDim _bpDefaults(_lastIndex + 15)
        ReDim _gasList(_lastIndex + 15)

        Dim c As Control
        ' Stored points start at index 15; with PointCount below 15 nothing is copied.
        For i = 15 To _lastIndex
            _bpDefaults(i) = AppState.OperatingPoints(i).Vorgabe
            _gasList(i) = AppState.OperatingPoints(i).Gas
            ' dP is edited without the dust share dpv2. SaveToSettings adds it back, so each load
            ' must be followed by exactly one save.
            If _bpDefaults(i).PStaub = True Then _bpDefaults(i).dP = _bpDefaults(i).dP - _bpDefaults(i).dpv2
        Next
        If _currentIndex = BpProjekt Then
            CBBProjekt.Checked = True
        ElseIf _currentIndex = BpSecVorgabe Then
            CBBpSecVorgabe.Checked = True
        ElseIf _currentIndex = BpNenn Then
            CBBpNenn.Checked = True
        ElseIf _currentIndex = BpTeil Then
            CBBpTeil.Checked = True
        ElseIf _currentIndex = BpEndg Then
            CBBpEndg.Checked = True
        ElseIf _currentIndex = BpMid Then
            CBBpMid.Checked = True
        End If


        For Each c In Me.BPMid.Controls
            If UCase(Strings.Left(c.Name, 4)) = "CBBP" Then
                ' BPMid checkboxes numbered outside 1 to AnzahlBP-1 are always hidden.
                If CInt(c.Name.Substring(4, c.Name.Length - 4)) < AnzahlBP And CInt(c.Name.Substring(4, c.Name.Length - 4)) > 0 Then
                    If CInt(c.Name.Substring(4, c.Name.Length - 4)) > _lastIndex - 15 Then
                        c.Visible = True
                    Else
                        c.Visible = False
                    End If
                Else
                    c.Visible = False
                End If
            End If
        Next

        For Each c In Me.Controls
            If UCase(Strings.Left(c.Name, 4)) = "CBBP" Then
                ' Unlike the BPMid loop, out-of-range checkboxes here keep their visibility.
                If CInt(c.Name.Substring(4, c.Name.Length - 4)) < AnzahlBP And CInt(c.Name.Substring(4, c.Name.Length - 4)) > 0 Then
                    If CInt(c.Name.Substring(4, c.Name.Length - 4)) > _lastIndex - 15 Then
                        c.Visible = True
                    Else
                        c.Visible = False
                    End If
                End If
            End If
        Next

        ' The form always opens on index 15, whichever point is ticked.
        _selectedIndex = 15
        ShowOperatingPoint(15)

    End Sub


    Private Sub SaveToSettings()

        AppState.PointCount = _lastIndex
        AppState.MaxPointIndex = _currentIndex
        ' A new array replaces all point data; only slots 15 onward are refilled.
        AppState.OperatingPoints = New obj_Betriebspunkt(AppState.PointCount + 15) {}
        ' This 21-entry unit table lives only on element 0; InitUnits fills it before ApplyUnits
        ' applies Settings.Einheiten.
        AppState.OperatingPoints(0).Vorgabe.EinheitSel = New obj_Einheit(20) {}
        InitUnits(AppState.OutputService, AppState.OperatingPoints(0).Vorgabe.EinheitSel)
        ApplyUnits(AppState.OutputService, AppState.OperatingPoints(0).Vorgabe.EinheitSel, AppState.Settings.Einheiten)

        For i = 15 To AppState.PointCount
            ' Adds the dust share back before the copy is stored.
            If _bpDefaults(i).PStaub Then _bpDefaults(i).dP = _bpDefaults(i).dP + _bpDefaults(i).dpv2
            AppState.OperatingPoints(i).Vorgabe = _bpDefaults(i)
            AppState.OperatingPoints(i).Gas = _gasList(i)
        Next
        If AppState.OperatingPoints(11).Vorgabe.Diff_Selected = True Then
            AppState.OperatingPoints(12).Vorgabe.Diffusor.Nr = 0
        End If
    End Sub
End Class
End Namespace
