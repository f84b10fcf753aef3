Imports RVent2
Imports Ventilation

Namespace TELSANIX
''' <summary>
''' The helpers that the motor list's pieces call by their plain names. They work on the list's
''' own controls (the table, its scroll bar, the attribute and detail boxes), so they live beside
''' the list, not in the RVent library.
''' </summary>
Friend Module MListeHilfen

    ''' <summary>
    ''' Empties the table before the list is filled anew: no line chosen, the first line on top,
    ''' the detail boxes in their usual colour.
    ''' </summary>
    Friend Sub sClear(ByVal liste As exMListe)
        liste.tbl_view_Motor.RowIndex = 0
        liste.tbl_view_Motor.TopIndex = 0
        For Each box As TextBox In Detailfelder(liste)
            box.ResetBackColor()
        Next
    End Sub

    ''' <summary>The list's option: True when its check box is ticked.</summary>
    Friend Function sMotorListe(ByVal liste As exMListe) As Boolean
        Return liste.M_ChBox01.Checked
    End Function

    ''' <summary>Shows the table from the line after oben (the scroll bar's value) on.</summary>
    Friend Sub sItemHohe(ByVal liste As exMListe, ByVal oben As Integer)
        liste.tbl_view_Motor.TopIndex = oben
    End Sub

    ''' <summary>
    ''' Lays the table and its scroll bar out over the list's width, unless gridLock keeps the
    ''' table as designed.
    ''' </summary>
    Friend Sub ms(ByVal liste As exMListe)
        If liste.gridLock Then Return
        With liste.tbl_view_Motor
            .Width = Math.Max(100, liste.ClientSize.Width - liste.MScroll.Width - 2 * .Left)
            liste.MScroll.Left = .Right
        End With
    End Sub

    ''' <summary>
    ''' Fills the value list of each attribute box: first the entry that stands for any value
    ''' (text 1182, which MotorListe_Fill leaves out of the filter), then the values of the box's
    ''' column in the motor table (catalogue table 2959). A box without a value gets that first
    ''' entry; a box's value stays.
    ''' </summary>
    Friend Sub cc_ListVal(ByVal liste As exMListe)
        Dim table As DataTable = AppState.CatalogDataSet.Tables(TextResources.GetResource(2959))
        Dim alle As String = TextResources.GetResource(1182)
        For Each ctl As Control In liste.Controls
            If TypeOf ctl Is ComboBox AndAlso ctl.Tag IsNot Nothing Then
                Dim box As ComboBox = CType(ctl, ComboBox)
                Dim text As String = box.Text
                box.Items.Clear()
                box.Items.Add(alle)
                If table IsNot Nothing Then
                    Dim column As String = Typ2Name(box.Tag)
                    For Each row As DataRow In New DataView(table, "", column, DataViewRowState.CurrentRows).ToTable(True, column).Rows
                        box.Items.Add(CStr(row(0)))
                    Next
                End If
                If text = "" Then text = alle
                box.Text = text
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes the motor shown last into the detail boxes (standard, article number, power, speed,
    ''' frame size, weight, shaft diameter, permissible radial force) and marks them in the info
    ''' colour until the list is filled anew.
    ''' </summary>
    Friend Sub cc_Color_write_Last(ByVal liste As exMListe)
        With liste._motor
            liste.M_TBox00.Text = .Standard
            liste.M_TBox01.Text = .Artikelnr
            liste.M_TBox02.Text = CStr(.Leistung)
            liste.M_TBox03.Text = CStr(.Nenndrehzahl)
            liste.M_TBox04.Text = CStr(.H)
            liste.M_TBox05.Text = CStr(.Gewicht)
            liste.M_TBox06.Text = CStr(.D)
            liste.M_TBox07.Text = CStr(.FQ)
        End With
        For Each box As TextBox In Detailfelder(liste)
            box.BackColor = SystemColors.Info
        Next
    End Sub

    ''' <summary>
    ''' Chooses line zeile of the table and brings it into view: when it lies outside the lines
    ''' shown, the table and the scroll bar move so that it comes first.
    ''' </summary>
    Friend Sub cc_select_Line(ByVal liste As exMListe, ByVal zeile As Integer)
        With liste.tbl_view_Motor
            .RowIndex = zeile
            If zeile <= .TopIndex OrElse zeile > .TopIndex + exMListe.MotorTabelle.Zeilen Then
                sItemHohe(liste, zeile - 1)
                If liste.MScroll.Visible Then liste.MScroll.Value = .TopIndex
            End If
        End With
    End Sub

    Private Function Detailfelder(ByVal liste As exMListe) As TextBox()
        Return New TextBox() {liste.M_TBox00, liste.M_TBox01, liste.M_TBox02, liste.M_TBox03, liste.M_TBox04, liste.M_TBox05, liste.M_TBox06, liste.M_TBox07}
    End Function

End Module
End Namespace
