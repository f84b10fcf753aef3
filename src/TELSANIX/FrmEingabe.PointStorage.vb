Imports RVent2
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits Form

    Private Sub LoadFromSettings()


        _lastIndex = AppState.PointCount
        _currentIndex = AppState.MaxPointIndex
        ' Slot 0 holds the units, series, design, frequency and diffusor; points are 1 to PointCount.
        ReDim _bpDefaults(_lastIndex)
        ReDim _gasList(_lastIndex)

        Dim c As Control
        For i = 0 To _lastIndex
            _bpDefaults(i) = AppState.OperatingPoints(i).Vorgabe
            ' The form edits its own copy of the unit values, so cancel leaves the stored points as they were.
            If _bpDefaults(i).EinheitSel IsNot Nothing Then _bpDefaults(i).EinheitSel = CType(_bpDefaults(i).EinheitSel.Clone(), obj_Einheit())
            _gasList(i) = AppState.OperatingPoints(i).Gas
            ' dP is edited without the dust share dpv2. SaveToSettings adds it back, so each load
            ' must be followed by exactly one save.
            If _bpDefaults(i).PStaub = True Then _bpDefaults(i).dP = _bpDefaults(i).dP - _bpDefaults(i).dpv2
        Next
        If _currentIndex = 1 Then
            RBtnBP1.Checked = True
        ElseIf _currentIndex = 2 Then
            RBtnBP2.Checked = True
        ElseIf _currentIndex = 3 Then
            RBtnBP3.Checked = True
        ElseIf _currentIndex = 4 Then
            RBtnBP4.Checked = True
        ElseIf _currentIndex = 5 Then
            RBtnBP5.Checked = True
        ElseIf _currentIndex = 6 Then
            RBtnBP6.Checked = True
        End If


        For Each c In Me.PanelBPs.Controls
            If UCase(Strings.Left(c.Name, 6)) = "RBTNBP" Then
                ' PanelBPs options numbered outside 1 to 6 are always hidden.
                If CInt(c.Name.Substring(6, c.Name.Length - 6)) < 7 And CInt(c.Name.Substring(6, c.Name.Length - 6)) > 0 Then
                    If CInt(c.Name.Substring(6, c.Name.Length - 6)) <= _lastIndex Then
                        c.Visible = True
                    Else
                        c.Visible = False
                    End If
                Else
                    c.Visible = False
                End If
            End If
        Next

        For Each c In Me.PanelBP.Controls
            If UCase(Strings.Left(c.Name, 5)) = "CMDBP" Then
                ' The point buttons carry their point's number less one as Tag. Unlike the PanelBPs
                ' loop, buttons outside 1 to 6 (the first point, remove and add) keep their visibility.
                If CInt(c.Tag) < 7 And CInt(c.Tag) > 0 Then
                    If CInt(c.Tag) < _lastIndex Then
                        c.Visible = True
                    Else
                        c.Visible = False
                    End If
                End If
            End If
        Next

        ' The form always opens on the first point, whichever point is ticked.
        _selectedIndex = 1
        PopulateEntryControls(1)

    End Sub


    Private Sub SaveToSettings()

        AppState.PointCount = _lastIndex
        AppState.MaxPointIndex = _currentIndex
        ' A new array replaces all point data; every slot is refilled below.
        AppState.OperatingPoints = New obj_Betriebspunkt(AppState.PointCount) {}
        ' This 21-entry unit table lives only on element 0; InitUnits fills it before ApplyUnits
        ' applies Settings.Einheiten.
        AppState.OperatingPoints(0).Vorgabe.EinheitSel = New obj_Einheit(20) {}
        UnitListBuilder.Apply(AppState.OutputService, AppState.OperatingPoints(0).Vorgabe.EinheitSel)
        UnitFactorLoader.Apply(AppState.OutputService, AppState.OperatingPoints(0).Vorgabe.EinheitSel, AppState.Settings.Einheiten)

        For i = 0 To AppState.PointCount
            ' Adds the dust share back before the copy is stored.
            If _bpDefaults(i).PStaub Then _bpDefaults(i).dP = _bpDefaults(i).dP + _bpDefaults(i).dpv2
            AppState.OperatingPoints(i).Vorgabe = _bpDefaults(i)
            AppState.OperatingPoints(i).Gas = _gasList(i)
        Next
        If AppState.OperatingPoints(0).Vorgabe.Diff_Selected = True Then
            AppState.OperatingPoints(0).Vorgabe.Diffusor.Nr = 0
        End If
    End Sub
End Class
End Namespace
