' Builds the series menu under M_Baureihen from AppState.SeriesNames and AppState.SeriesGroups,
' and keeps slot 0 of _bpDefaults pointing at a listed series. RebuildSeriesMenu first adds a leaf
' entry (Gruppe 0) for each series that lacks one. It then marks which leaves may be shown, places
' the group submenus by their Parent tags, and hangs the leaf items beneath them, checking the
' current one. Clicking a leaf stores its text in slot 0, clears the menu and runs the rebuild
' again. The chosen series is saved through SaveEntries and shown in Label24.
Imports RVent2
Imports RVent2.Methoden
Imports RVent2.Texte
Imports RVent2.RV_UTI
Imports RVent2.Konstanten_Module
Imports Ventilation

Namespace TELSANIX
Partial Public Class FrmEingabe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Makes sure every series has a leaf entry in SeriesGroups, builds the group submenus and then
    ''' the leaf items under M_Baureihen, and checks the current series. Only entries at index 0
    ''' of _bpDefaults are read or written here.
    ''' </summary>
    Private Sub RebuildSeriesMenu()
        ' An empty series becomes the no-text placeholder only for users with admin rights; for
        ' others it goes on to the search below unchanged.
        If _bpDefaults(0).BAUREIHE = "" Then
            If AppState.HasAdminRights Then _bpDefaults(0).BAUREIHE = CStr(Texte.TXT_kein_Text)
        End If
        Dim i, j As Integer
        Dim Gefunden As Boolean
        Dim Auswahl As String
        ' Start index for the search: users without admin rights skip SeriesNames(0), so for them
        ' a stored value equal to it counts as not found and is reset to that same entry.
        Dim LZ_tmp As Integer
        '====================================================================================================
        If Not AppState.HasAdminRights Then LZ_tmp = 1 Else LZ_tmp = 0
        Dim Vorhanden As Boolean
        Dim Anzahl, Durchläufe As Integer
        Dim Baureihe As Boolean
        '------------------------------------------------------------------------------------------------------------
        For i = LZ_tmp To UBound(AppState.SeriesNames)
            If _bpDefaults(0).BAUREIHE = AppState.SeriesNames(i) Then Gefunden = True
        Next
        If Not Gefunden Then _bpDefaults(0).BAUREIHE = AppState.SeriesNames(0)
        '------------------------------------------------------------------------------------------------------------
        'Check, ob Gruppierungen bereits erstellt wurden:
        Vorhanden = False
        ' Appends a top-level leaf (Gruppe 0, Parent 0) for each series name that has none, so
        ' every series reaches the menu even without a grouping; leaves that already exist keep
        ' their Parent and Sortierung.
        For j = 0 To UBound(AppState.SeriesNames)
            Vorhanden = False
            For i = 0 To UBound(AppState.SeriesGroups)
                With AppState.SeriesGroups(i)
                    If .Name = AppState.SeriesNames(j) And .Gruppe = 0 Then
                        Vorhanden = True
                        Exit For
                    End If
                End With
            Next
            If Not Vorhanden Then
                ReDim Preserve AppState.SeriesGroups(UBound(AppState.SeriesGroups) + 1)
                With AppState.SeriesGroups(UBound(AppState.SeriesGroups))
                    .Gruppe = 0
                    .Parent = 0
                    .Selected = False
                    .Sortierung = 0
                    .Name = AppState.SeriesNames(j)
                End With
            End If
        Next
        '------------------------------------------------------------------------------------------------------------
        For i = 0 To UBound(AppState.SeriesGroups)
            ' Selected marks the leaves that will get a menu item: the placeholder only for
            ' admins, and any other leaf only while its name is still in SeriesNames, so leaves
            ' for series no longer listed stay out of the menu.
            With AppState.SeriesGroups(i)
                .Selected = False
                If .Gruppe = 0 Then
                    If .Name = CStr(Texte.TXT_kein_Text) Then
                        If AppState.HasAdminRights Then .Selected = True
                    Else
                        For j = 0 To UBound(AppState.SeriesNames)
                            If .Name = AppState.SeriesNames(j) Then
                                .Selected = True
                                Exit For
                            End If
                        Next
                    End If
                End If
            End With
        Next

        '-------------------------------------------------------------------
        Anzahl = 0
        ' Counts group entries (Gruppe above 0); this count is both the number of groups still to
        ' place and the limit on passes.
        For i = 0 To UBound(AppState.SeriesGroups)
            With AppState.SeriesGroups(i)
                If .Gruppe > 0 Then Anzahl = Anzahl + 1
            End With
        Next
        Durchläufe = Anzahl
        ' The root needs a nonzero Tag so that the Tag <> 0 parent check below passes for
        ' top-level entries; group items carry their Gruppe number as Tag, which FindMenuItemByTag
        ' matches against Parent.
        M_Baureihen.Tag = -1
        ' Several passes let a group be placed once its parent submenu exists, even when the
        ' parent comes later in the array. Each added item lowers Anzahl, and the loop ends when
        ' Anzahl reaches zero or below, or after as many passes as there are groups; with two
        ' groups, at most two passes run.
        While Anzahl > 0
            For i = 0 To UBound(AppState.SeriesGroups)
                With AppState.SeriesGroups(i)
                    If .Gruppe > 0 Then
                        Dim MItem As New ToolStripMenuItem
                        Dim NItem As New ToolStripMenuItem

                        'Suche nach dem übergeordneten Menü
                        If .Parent = 0 Then
                            NItem = M_Baureihen
                        Else
                            Call FindMenuItemByTag(M_Baureihen, .Parent, NItem)
                        End If

                        ' Exceptions from the Tag comparison or from adding the item are
                        ' swallowed, and the entry is simply not placed in this pass.
                        Try
                            If NItem.Tag <> 0 Then
                                MItem.Text = .Name
                                MItem.Tag = .Gruppe
                                MItem.Name = TextResources.GetResource(24876) & Trim(Str(i))
                                NItem.DropDownItems.Add(MItem)
                                ' MenüName records the generated item name, which is resource text
                                ' plus the array index, back into the entry.
                                .MenüName = MItem.Name
                                Anzahl = Anzahl - 1
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                End With
            Next
            Durchläufe = Durchläufe - 1
            If Durchläufe = 0 Then Anzahl = 0
        End While
        '----------------------------------------------------------------------------------------------------
        For j = 0 To UBound(AppState.SeriesGroups)
            With AppState.SeriesGroups(j)
                '-----------------------------------------------------------------------------------------------
                If .Gruppe = 0 And .Selected Then

                    Dim MItem As New ToolStripMenuItem
                    Dim NItem As New ToolStripMenuItem
                    '-----------------------------------------------------------------------------------------------------------

                    'Suche nach dem übergeordneten Menü
                    If .Parent = 0 Then NItem = M_Baureihen Else Call FindMenuItemByTag(M_Baureihen, .Parent, NItem)
                    Try
                        If NItem.Tag <> 0 Then
                            MItem.Text = .Name
                            MItem.Tag = .Gruppe
                            MItem.Name = TextResources.GetResource(24893) & Trim(Str(j))
                            .MenüName = MItem.Name
                            AddHandler MItem.Click, AddressOf Klick_Baureihenmenü_RVP
                            NItem.DropDownItems.Add(MItem)

                            ' The item that matches the stored series is checked, and the stored
                            ' value is taken again from SeriesNames.
                            If MItem.Text = _bpDefaults(0).BAUREIHE Then
                                For i = 0 To UBound(AppState.SeriesNames)
                                    If MItem.Text = AppState.SeriesNames(i) Then
                                        MItem.Checked = True
                                        If i = 0 Then
                                            Auswahl = AppState.SeriesNames(i)
                                            AppState.ActivePointCount = 0
                                        Else
                                            Auswahl = AppState.SeriesNames(i)
                                            AppState.ActivePointCount = 1
                                        End If
                                        _bpDefaults(0).BAUREIHE = Auswahl
                                        Exit For
                                    End If
                                Next
                                If _bpDefaults(0).BAUREIHE = "" Then _bpDefaults(0).BAUREIHE = CStr(Texte.TXT_kein_Text)
                                ' This decides the final ActivePointCount and overrides the value
                                ' set in the loop above: 0 for the placeholder and 1 for any other
                                ' series, including SeriesNames(0) when it is not the placeholder.
                                If MItem.Text = CStr(Texte.TXT_kein_Text) Then
                                    Auswahl = MItem.Text
                                    AppState.ActivePointCount = 0
                                Else
                                    Auswahl = MItem.Text
                                    AppState.ActivePointCount = 1
                                End If
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End With
        Next

        '====================================================================================================
        Baureihe = IsAnyMenuItemChecked(M_Baureihen)


        'ENDE Menü BAUREIHE, Datenaufbereitung.
        If Auswahl = CStr(Texte.TXT_kein_Text) Then _bpDefaults(0).BAUREIHE = ""
        ' For the placeholder, the stored value was blanked just before this call and is restored
        ' after it, so an empty series is saved while the form keeps showing the placeholder.
        Call SaveEntries()
        If Auswahl = CStr(Texte.TXT_kein_Text) Then _bpDefaults(0).BAUREIHE = Auswahl
        ' Auswahl stays unset when no selected leaf matches the stored series, and then the label
        ' is left empty.
        Label24.Text = Auswahl

    End Sub

    ''' <summary>
    ''' Click on a series in the series menu: the series becomes the one of slot 0, and the menu
    ''' and the design list are built again for it.
    ''' </summary>
    Private Sub Klick_Baureihenmenü_RVP(ByVal sender As Object, ByVal e As EventArgs)
        _bpDefaults(0).BAUREIHE = CType(sender, ToolStripMenuItem).Text
        ' The rebuild adds items without removing old ones, so the menu is cleared first;
        ' otherwise every entry would appear a second time.
        M_Baureihen.DropDownItems.Clear()
        RebuildSeriesMenu()
    End Sub

End Class
End Namespace
