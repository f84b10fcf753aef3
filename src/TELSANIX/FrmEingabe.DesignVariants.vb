' Fills the design-variant combo box and the two variant menu items from lists built by
' VariantenFn. The inputs are the first defaults entry, the user's right to add variants, the
' admin and server flags and catalog table "22632". SaveEntries rebuilds the combo and writes its
' text back into _bpDefaults(0).BAUFORM. LoadEntries stores that text first, then enables M1 and
' M2 from option codes and keeps an enabled item checked. Recursive helpers walk ToolStripMenuItem
' drop-downs by Tag and Name.
Option Compare Text

Imports RVBaseClasses
Imports RVent2
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits Form

    Private Sub SaveEntries()

        Dim iV As Integer
        Dim VarListe As String() = Nothing
        Dim ParentMP As Ausgabe
        Dim VL As obj_BPVorgabe()
        Dim Rechte As Boolean

        ParentMP = AppState.OutputService
        VL = _bpDefaults
        Rechte = AppState.CurrentUserData.UserRechte(UserProperty.VariantenZufuegen)
        Dim dat As System.Data.DataTable

        dat = AppState.CatalogDataSet.Tables("22632")

        ' VarListe starts as Nothing and is read right after this call, so the call is expected to
        ' fill it before GetUpperBound runs.
        Call VariantenFn.ListeAnzeigen(ParentMP, VarListe, VL, AppState.FanList, _
            (AppState.HasAdminRights), Rechte, dat, AppState.IsServerMode, AppState.PathSettings)

        Me.ComBoxBauform.Items.Clear()

        Dim vIndex As Integer
        vIndex = VarListe.GetUpperBound(0)

        For iV = 0 To vIndex Step 1
            Me.ComBoxBauform.Items.Add(VarListe(iV))
            ' Option Compare Text makes this match case-insensitive, and if several entries match,
            ' the last one stays selected.
            If _bpDefaults(0).BAUFORM = VarListe(iV) Then
                Me.ComBoxBauform.SelectedIndex = iV
            End If
        Next iV

        ' With no matching entry the first item is chosen; with an empty list the index stays -1
        ' and the text written back is empty.
        If Me.ComBoxBauform.SelectedIndex = -1 And ComBoxBauform.Items.Count > 0 Then
            Me.ComBoxBauform.SelectedIndex = 0

        End If

        _bpDefaults(0).BAUFORM = Me.ComBoxBauform.Text

    End Sub

    Private Sub LoadEntries()

        ' The current combo text is stored before OptionenAnzeigen runs, so the options are
        ' computed for the design shown.
        _bpDefaults(0).BAUFORM = Me.ComBoxBauform.Text

        Dim ParentMP As Ausgabe
        Dim VL As obj_BPVorgabe()
        Dim Rechte As Boolean

        ParentMP = AppState.OutputService
        VL = _bpDefaults
        Rechte = AppState.CurrentUserData.UserRechte(UserProperty.VariantenZufuegen)

        Dim iV As Integer
        Dim Optionen As Integer() = Nothing
        Dim dat As System.Data.DataTable

        dat = AppState.CatalogDataSet.Tables("22632")

        Call VariantenFn.OptionenAnzeigen(ParentMP, Optionen, VL, AppState.FanList, _
            (AppState.HasAdminRights), Rechte, dat, AppState.IsServerMode, AppState.PathSettings)

        ' Both items start disabled, so only codes present in Optionen enable them: 1 enables M1,
        ' 2 enables M2, 3 enables both, and any other value is ignored.
        M1ToolStripMenuItem.Enabled = False
        M2ToolStripMenuItem.Enabled = False

        Dim vIndex As Integer
        vIndex = Optionen.GetUpperBound(0)

        For iV = 0 To vIndex Step 1
            If Optionen(iV) = 1 Then
                M1ToolStripMenuItem.Enabled = True
            ElseIf Optionen(iV) = 2 Then
                M2ToolStripMenuItem.Enabled = True
            ElseIf Optionen(iV) = 3 Then
                M1ToolStripMenuItem.Enabled = True
                M2ToolStripMenuItem.Enabled = True
            End If
        Next iV

        ' For Optionen {2}, M1 is disabled, so a check on M1 moves to M2.
        If M1ToolStripMenuItem.Enabled = False Then
            If M1ToolStripMenuItem.Checked Then
                M2ToolStripMenuItem.Checked = True
                M1ToolStripMenuItem.Checked = False
            End If
        End If

        ' For Optionen {1}, M2 is disabled, so M1 becomes checked and M2 unchecked; with no codes
        ' at all, this clears the check set just above.
        If M2ToolStripMenuItem.Enabled = False Then
            If M1ToolStripMenuItem.Enabled Then
                M1ToolStripMenuItem.Checked = True
            End If
            M2ToolStripMenuItem.Checked = False
        End If

        ' When neither item is enabled, both stay unchecked.
        If M1ToolStripMenuItem.Checked = False And M2ToolStripMenuItem.Checked = False Then
            If M1ToolStripMenuItem.Enabled Then
                M1ToolStripMenuItem.Checked = True
            ElseIf M2ToolStripMenuItem.Enabled Then
                M2ToolStripMenuItem.Checked = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Searches depth-first for a checked, enabled item with a nonzero Tag. A Tag that cannot be
    ''' compared with 0 throws, is caught and that item is skipped.
    ''' </summary>
    Friend Function IsAnyMenuItemChecked(ByVal menuItem As ToolStripMenuItem) As Boolean
        Dim result As Boolean = False
        Dim subItem As ToolStripMenuItem = New ToolStripMenuItem

        For Each subItem In menuItem.DropDownItems
            If subItem.Enabled Then
                Try
                    If subItem.Tag <> 0 Then
                        If subItem.Checked = True Then
                            menuItem.DropDownItems.Contains(subItem)
                            result = True
                            Exit For
                        End If
                        result = IsAnyMenuItemChecked(subItem)
                        If result Then Exit For
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' foundItem stays unchanged if nothing matches. Exit For leaves only the current level, so a
    ''' later sibling at an outer level can overwrite a match found inside a submenu.
    ''' </summary>
    Friend Sub FindMenuItemByTag(ByVal menuItem As ToolStripMenuItem, ByVal tagValue As Integer, ByRef foundItem As ToolStripMenuItem)
        Dim subItem As ToolStripMenuItem = New ToolStripMenuItem

        For Each subItem In menuItem.DropDownItems
            If subItem.Tag = tagValue Then
                foundItem = subItem
                Exit For
            End If
            Call FindMenuItemByTag(subItem, tagValue, foundItem)
        Next
    End Sub

    ''' <summary>
    ''' Unchecks every item with Tag 0 at every depth below menuItem.
    ''' </summary>
    Friend Sub UpdateMenuItemStates(ByVal menuItem As ToolStripMenuItem)
        Dim subItem As ToolStripMenuItem = New ToolStripMenuItem

        For Each subItem In menuItem.DropDownItems
            If subItem.Tag = 0 Then
                subItem.Checked = False
            End If
            Call UpdateMenuItemStates(subItem)
        Next
    End Sub

    ''' <summary>
    ''' Matches only items whose Tag is 0 and whose Name equals itemName, which is case-insensitive
    ''' under Option Compare Text.
    ''' </summary>
    Friend Sub FindMenuItemByName(ByVal menuItem As ToolStripMenuItem, ByVal itemName As String, ByRef foundItem As ToolStripMenuItem)
        Dim subItem As ToolStripMenuItem = New ToolStripMenuItem

        For Each subItem In menuItem.DropDownItems
            If subItem.Tag = 0 And subItem.Name = itemName Then
                foundItem = subItem
                Exit For
            End If
            Call FindMenuItemByName(subItem, itemName, foundItem)
        Next
    End Sub

End Class
End Namespace
