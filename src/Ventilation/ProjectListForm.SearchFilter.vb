' Drives the project list's search panel. On load it reads the project settings only if ListeSB is
' still Nothing, and on that first read it seeds the filter with the current user name. It then
' loads the project table through ProjectDataService, fills both combo boxes and mirrors the
' filter into the controls. Change handlers keep the combo boxes' enabled state tied to their
' check boxes and restyle _secondButton. ApplyFilter writes the control state back into the shared
' AppState.ProjectSettings.ProjektFilter, reloads the same table and rebuilds the grid, so later
' loads of the form start from the last filter used.
Option Strict Off
Option Explicit On

Namespace Ventilation
Partial Friend Class ProjectListForm
    Inherits System.Windows.Forms.Form
    '--- Dim vars
#Region "Events"
    '--- Load
    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Call LoadCaptions()
        ' The form is clamped to the screen using an integer read from PayloadReader, as are all
        ' flags, bounds and styles in this class.
        AppState.ClampFormToScreen(Me, PayloadReader.ReadInt32(58472))
        _firstLabel.Text = ""
        _secondLabel.Text = ""
        _openPdfButton.Enabled = PayloadReader.ReadInt32(58476) <> 0
        _deletePdfButton.Enabled = PayloadReader.ReadInt32(58480) <> 0
        Dim i As Integer
        With AppState.ProjectSettings
            ' A Nothing ListeSB marks settings as not yet loaded, so the filter is reset only on
            ' the first load and kept afterwards.
            If IsNothing(.ListeSB) Then
                AppState.ProjectDataService.LadeProjektSettings(AppState.ProjectSettings, AppState.PathSettings)
                With AppState.ProjectSettings.ProjektFilter
                    .SB = AppState.CurrentUserData.Benutzername
                    .Kunde = ""
                    .FilterSB = PayloadReader.ReadInt32(58484) <> 0
                    .FilterAngebot = PayloadReader.ReadInt32(58488) <> 0
                    .FilterKunde = PayloadReader.ReadInt32(58492) <> 0
                End With
            End If
        End With
        ' _projectTable is filled before the combo boxes, using whatever filter is current,
        ' whether newly seeded or kept from earlier.
        AppState.ProjectDataService.LadeProjektListe(_projectTable, AppState.ProjectSettings.ProjektFilter, AppState.PathSettings)
        With AppState.ProjectSettings
            ' Start, dimension and step of the loop all come from PayloadReader. An entry is added
            ' only when its null indicator (1 for Nothing, 0 otherwise) equals another read value.
            For i = PayloadReader.ReadInt32(58500) To UBound(.ListeSB, PayloadReader.ReadInt32(58496)) Step PayloadReader.ReadInt32(58508)
                If If(IsNothing(.ListeSB(i)), 1, 0) = PayloadReader.ReadInt32(58504) Then
                    _firstComboBox.Items.Add(.ListeSB(i))
                End If
            Next
            For i = PayloadReader.ReadInt32(58516) To UBound(.ListeKunden, PayloadReader.ReadInt32(58512)) Step PayloadReader.ReadInt32(58524)
                If If(IsNothing(.ListeKunden(i)), 1, 0) = PayloadReader.ReadInt32(58520) Then
                    _secondComboBox.Items.Add(.ListeKunden(i))
                End If
            Next
            ' Text is assigned after the items are added, so a stored name that is not in the list
            ' still shows.
            With .ProjektFilter
                _firstComboBox.Text = .SB
                _secondComboBox.Text = .Kunde
                ' Only one of the two radio buttons is assigned, chosen by FilterAngebot.
                If .FilterAngebot Then
                    _firstRadioButton.Checked = PayloadReader.ReadInt32(58528) <> 0
                Else
                    _secondRadioButton.Checked = PayloadReader.ReadInt32(58532) <> 0
                End If
                _firstCheckBox.Checked = .FilterSB
                _secondCheckBox.Checked = .FilterKunde
            End With
        End With
        ' At load, each combo box is enabled exactly when its check box is checked.
        _firstComboBox.Enabled = _firstCheckBox.Checked
        _secondComboBox.Enabled = _secondCheckBox.Checked
        Call SetupDataGrid()
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58536), FlatStyle)
    End Sub
    '--- On Change
    Private Sub UpdateSbFilterStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Focus moves to the combo box even when it has just been disabled.
        _firstComboBox.Enabled = _firstCheckBox.Checked
        _firstComboBox.Focus()
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58540), FlatStyle)
    End Sub
    Private Sub HandleSbFilterChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clearing these two boxes leaves empty text, for which the text-changed handlers below
        ' leave the check box alone.
        If _secondCheckBox.Checked Then
            _customerNumberTextBox.Text = ""
            _projectTextBox.Text = ""
        End If
        _secondComboBox.Enabled = _secondCheckBox.Checked
        _secondComboBox.Focus()
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58544), FlatStyle)
    End Sub
    ''' <summary>
    ''' Each of these small handlers only sets _secondButton.FlatStyle from its own read value.
    ''' </summary>
    Private Sub ApplySbButtonStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58548), FlatStyle)
    End Sub
    Private Sub ApplyKundeButtonStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58552), FlatStyle)
    End Sub
    Private Sub HandleKundenNrTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Trim keeps whitespace-only input from touching the customer check box.
        If Trim(_customerNumberTextBox.Text) <> "" Then
            _secondCheckBox.Checked = PayloadReader.ReadInt32(58564) <> 0
        End If
    End Sub
    Private Sub HandleProjektTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Trim(_projectTextBox.Text) <> "" Then
            _secondCheckBox.Checked = PayloadReader.ReadInt32(58576) <> 0
        End If
    End Sub
    Private Sub ApplyKundenNrStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58580), FlatStyle)
    End Sub
    Private Sub ApplyProjektStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58584), FlatStyle)
    End Sub
    Private Sub ApplyPrimaryButtonStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58588), FlatStyle)
    End Sub
    Private Sub ApplySecondaryButtonStyle(ByVal sender As Object, ByVal e As System.EventArgs)
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58592), FlatStyle)
    End Sub
    '--- Key Press
    Private Sub HandleEnterKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' AscW gives the typed character's UTF-16 code. The same ApplyFilter runs here and from
        ' the search button.
        If AscW(e.KeyChar) = PayloadReader.ReadInt32(58596) Then
            Call ApplyFilter()
        End If
    End Sub
    '--- On Click
    Private Sub HandleSettingsClick(ByVal sender As Object, ByVal e As System.EventArgs)
        FormHelper.OpenProjectSettings(Me)
    End Sub
    Private Sub HandleSearchClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Call ApplyFilter()
    End Sub
#End Region '--- Events

#Region "Subs"
    '--- Projekte laden
    Private Sub ApplyFilter()
        With AppState.ProjectSettings.ProjektFilter
            ' The flag depends only on whether the trimmed text is empty. The trimmed text itself
            ' is stored in KundenNr below.
            If Trim(_customerNumberTextBox.Text) = "" Then
                .FilterKundenNr = PayloadReader.ReadInt32(58608) <> 0
            Else
                .FilterKundenNr = PayloadReader.ReadInt32(58612) <> 0
            End If
            If Trim(_projectTextBox.Text) = "" Then
                .FilterProjekt = PayloadReader.ReadInt32(58624) <> 0
            Else
                .FilterProjekt = PayloadReader.ReadInt32(58628) <> 0
            End If
            ' Combo texts are copied even when a combo box is disabled. FilterSB and FilterKunde
            ' decide whether they apply.
            .SB = _firstComboBox.Text
            .Kunde = _secondComboBox.Text
            .FilterAngebot = _firstRadioButton.Checked
            .FilterSB = _firstCheckBox.Checked
            .FilterKunde = _secondCheckBox.Checked
            .KundenNr = Trim(_customerNumberTextBox.Text)
            .Projekt = Trim(_projectTextBox.Text)
        End With
        ' This is the same loader used on form load, so the grid is rebuilt only after the table
        ' reflects the new filter.
        AppState.ProjectDataService.LadeProjektListe(_projectTable, AppState.ProjectSettings.ProjektFilter, AppState.PathSettings)
        Call SetupDataGrid()
        ' Records whether the second radio button was checked when the search ran.
        _angebotChecked = _secondRadioButton.Checked
        _secondButton.FlatStyle = CType(PayloadReader.ReadInt32(58632), FlatStyle)
    End Sub
#End Region '--- Subs

End Class
End Namespace
