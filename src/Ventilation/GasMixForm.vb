' Lets the user build a gas mixture from catalog gases and works out the mixture's specific gas
' constant and molar mass. On load the catalog fills Combo1. Picking a gas opens a share panel,
' and its OK button passes the entered share to gz_props, which appends the component. Clicking a
' List1 entry removes that entry through the same routine. After each change gz_props rebuilds the
' result in itemliste(0) from sumliste, and Button1 copies that result into the input form's gas
' list at the slot set by SetSelectedIndex.
Imports RVent1.clsFunk
Imports RVent2

Namespace Ventilation
Partial Class GasMixForm
    ''' <summary>
    ''' Catalog gases, read from index 1 upward, so combo position n maps to liste(n + 1).
    ''' </summary>
    Dim liste() As obj_Gasliste
    ''' <summary>
    ''' Mixture components, kept in the same order as the List1 rows that display them.
    ''' </summary>
    Dim sumliste() As obj_Gasliste
    ''' <summary>
    ''' The single element holds the computed mixture that Button1 hands back.
    ''' </summary>
    Dim itemliste(0) As obj_Gasliste
    Dim sum As Single
    ''' <summary>
    ''' Raw total of the entered shares, used to prefill the remaining share for the next gas.
    ''' </summary>
    Dim anteil As Single
    Dim index As Integer

    Public Sub New()
        InitializeComponent()
        ' Button2 has no Handles clause, so its click handler is attached here.
        AddHandler Button2.Click, AddressOf Button2_Click
    End Sub

    Private Sub frm_neueLuftwerte_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Private Sub frm_neueLuftwerte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call lade_captions()
        Call AppState.OutputService.GaslisteLaden(liste, AppState.CatalogDataSet)
        Combo1.Items.Clear()
        Dim i As Integer
        For i = 1 To UBound(liste)
            Combo1.Items.Add(liste(i).Gas & " " & liste(i).Bemerkung)
        Next
        Me.RadioButton2.Checked = True
        anteil = 0
        Me.Panel2.Left = 1
        Me.Panel2.Top = 92
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Copies only a positive gas constant, so closing with an empty mixture leaves the target
        ' slot unchanged.
        If itemliste(0).Gaskonstante > 0 Then My.Forms.FrmEingabe._gasList(index) = itemliste(0)
        Me.Close()
    End Sub

    ''' <summary>
    ''' A value of -1 appends liste's selected gas with the share in sum, and a value of 0 or more
    ''' removes that row. Both paths then recompute the mixture.
    ''' </summary>
    Private Sub gz_props(ByVal selected_index As Integer)
        Dim g_count As Integer
        Dim i As Integer
        Dim summe As Single
        Dim sum_a As Single
        If selected_index = -1 Then
            g_count = List1.Items.Count
            If g_count < 0 Then
                g_count = 0
            End If
            ' Grows the array by one, so the new component lands at an index equal to the previous
            ' count.
            ReDim Preserve sumliste(g_count)
            sumliste(g_count).Gas = liste(Combo1.SelectedIndex + 1).Gas
            sumliste(g_count).Molmasse = liste(Combo1.SelectedIndex + 1).Molmasse
            sumliste(g_count).Gaskonstante = liste(Combo1.SelectedIndex + 1).Gaskonstante
            sumliste(g_count).Anteil = sum
            List1.Items.Add(sumliste(g_count).Gas & " " & CStr(sumliste(g_count).Molmasse) & " " & CStr(sumliste(g_count).Gaskonstante) & " " & CStr(sumliste(g_count).Anteil))
        ElseIf selected_index >= 0 Then
            ' Shifts later components down one place. The array is not shrunk, because the live
            ' count is always taken from List1.
            List1.Items.RemoveAt(selected_index)
            For i = selected_index To List1.Items.Count - 1
                sumliste(i) = sumliste(i + 1)
            Next
        End If

        g_count = List1.Items.Count - 1
        If g_count >= 0 Then
            ' Locks the mass/mole basis while components exist, so that all shares share one
            ' basis.
            RadioButton1.Enabled = False
            RadioButton2.Enabled = False
            summe = 0
            For i = 0 To g_count
                summe += sumliste(i).Anteil
            Next
            ' Scales the shares to 100 %. For example, shares of 30 and 20 give 2, which makes the
            ' fractions 0.6 and 0.4.
            summe = 100 / summe

            If RadioButton2.Checked Then    'Massenanteil geben
                itemliste(0).Gaskonstante = 0
                anteil = 0
                For i = 0 To g_count
                    ' R = Σ wᵢ·8314/Mᵢ. For example, 50/50 with M of 28 and 32 gives 148.46 +
                    ' 129.91 = 278.37.
                    itemliste(0).Gaskonstante = CSng(itemliste(0).Gaskonstante + sumliste(i).Anteil / 100 * summe * 8314.0 / sumliste(i).Molmasse)
                    anteil += sumliste(i).Anteil
                Next i
            Else    'Stoffmengenanteil geben
                sum_a = 0
                For i = 0 To g_count
                    ' Builds the mixture molar mass Σ xᵢ·Mᵢ. For example, 80/20 with M of 28 and
                    ' 32 gives 28.8.
                    sum_a += sumliste(i).Anteil / 100 * summe * sumliste(i).Molmasse
                Next i
                itemliste(0).Gaskonstante = 0
                anteil = 0
                For i = 0 To g_count
                    ' Turns mole fractions into mass fractions before summing, so the result
                    ' equals 8314/sum_a, which is 288.68 for the 80/20 example.
                    itemliste(0).Gaskonstante = CSng(itemliste(0).Gaskonstante + sumliste(i).Anteil / 100 * summe * sumliste(i).Molmasse / sum_a * 8314.0 / sumliste(i).Molmasse)
                    anteil += sumliste(i).Anteil
                Next
            End If

            Label3.Text = CStr(itemliste(0).Gaskonstante) & " " & CStr(anteil) & " %"
            ' Recovers the molar mass from R. The 278.37 result above gives about 29.87.
            itemliste(0).Molmasse = CSng(8314.0 / itemliste(0).Gaskonstante)
            itemliste(0).Bemerkung = CStr(List1.Items(0))
            For i = 1 To g_count
                itemliste(0).Bemerkung = CStr(itemliste(0).Bemerkung & "/" & List1.Items(i))
            Next
            ' Keeps a gas name only for a single component. Mixtures are identified by the joined
            ' row texts.
            If g_count = 0 Then
                itemliste(0).Gas = sumliste(0).Gas
            Else
                itemliste(0).Gas = ""
            End If
        Else
            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            Label3.Text = ""
            itemliste(0).Anteil = 0
            itemliste(0).Bemerkung = ""
            itemliste(0).Gas = ""
            itemliste(0).Gaskonstante = 0
            itemliste(0).Molmasse = 0
            anteil = 0
        End If
    End Sub

    Private Sub List1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List1.Click
        Call gz_props(List1.SelectedIndex)
    End Sub

    Private Sub Combo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo1.SelectedIndexChanged
        ' Prefills the share still missing to 100 %.
        TextBox1.Text = AppState.FormatValue(100 - anteil)
        TextBox2.Text = liste(Combo1.SelectedIndex + 1).Bemerkung
        Panel2.Visible = True
        Panel1.Enabled = False
        TextBox1.Focus()
    End Sub

    Private Sub lade_captions()
        With AppState.Settings
            Me.Text = .capt(675)
            RadioButton1.Text = .capt(680)
            RadioButton2.Text = .capt(681)
            Label1.Text = .capt(676)
            Label2.Text = .capt(677)
            Label4.Text = .capt(703)
            Button1.Text = .capt(678)
            Button1.Text = .capt(678)
            Button3.Text = .capt(679)
            Button4.Text = .capt(679)
        End With
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Panel2.Visible = False
        Panel1.Enabled = True
        Combo1.Focus()
    End Sub

    Private Sub frm_neueLuftwerte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        ' Discards every keystroke, so TextBox2 only displays the remark.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub TextBox2_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox2.MouseClick
        Button3.Focus()
    End Sub

    ''' <summary>
    ''' Must be called before Button1, because index chooses which entry of the input form's list is
    ''' overwritten.
    ''' </summary>
    Friend Sub SetSelectedIndex(ByVal frit_no As Integer)
        index = frit_no
    End Sub

    ''' <summary>
    ''' OK on the share panel: adds the chosen gas with the share entered in TextBox1 and goes back
    ''' to the list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        sum = CSng(AppState.ToNumber(TextBox1.Text))
        Call gz_props(-1)
        Panel2.Visible = False
        Panel1.Enabled = True
    End Sub
End Class
End Namespace
