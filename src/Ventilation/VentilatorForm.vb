' Lets the user pick a motor for the active fan in an embedded selection list and, once the list
' is locked again, checks the pick before storing it in the shared AppState. Load shows the
' current motor and remembers its article number. The first button toggles the list between
' selectable and locked; locking reads the chosen motor back and runs the checks. The second
' button reloads the motor catalog and redisplays the current motor.
Imports RVent2

Namespace Ventilation
Partial Class VentilatorForm

#Region " Selbstgeschriebene Ergänzungen "
  Private eingabe As TELSANIX.exMListe = New TELSANIX.exMListe
  ''' <summary>
  ''' Article number of the motor that was active when the form opened or when a choice was last
  ''' committed; used to tell whether the user actually changed the motor.
  ''' </summary>
  Private aktvent As String = ""
  Private ventilator As RVent2.obj_Ventilator

  Private Sub Form1_Closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
    Me.Dispose()
  End Sub
  Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    aktvent = AppState.ActiveFan.Motor.Artikelnr

    eingabe._columnWidth = AppState.fillDataTableLRTyp(My.Forms.ItemListForm.LRTyp)
    eingabe._scaleFactor = CSng(My.Forms.ItemListForm.Massstab)

    Me.Controls.Add(eingabe)
    eingabe.Top = 40
    eingabe.Width = 425
    eingabe.gridLock = True

    ' An empty article number means no motor is assigned yet, so the list opens selectable;
    ' otherwise it opens locked and shows the current motor.
    If AppState.ActiveFan.Motor.Artikelnr = "" Then
      eingabe._isActive = True
      Button1.Text = AppState.Settings.capt(224)
      Button2.Enabled = False
    Else
      eingabe._isActive = False
      Button1.Text = AppState.Settings.capt(223)
      eingabe.zeigeMotor(AppState.ActiveFan.Motor)
      Button2.Enabled = False
    End If
    Button2.Text = AppState.Settings.capt(225)
    eingabe.setAuswahl(eingabe._isActive)
  End Sub
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Button2 is enabled after every toggle so the catalog can be reloaded once the user has
    ' interacted.
    eingabe._isActive = Not eingabe._isActive
    eingabe.setAuswahl(eingabe._isActive)
    Button2.Enabled = True
    If eingabe._isActive Then
      Button1.Text = AppState.Settings.capt(224)
    Else
      Button1.Text = AppState.Settings.capt(223)
      ventilator = AppState.ActiveFan
      With ventilator
        ' holeMotor writes the selection into .Motor; an unchanged article number closes the form
        ' without any recalculation.
        eingabe.holeMotor(.Motor)
        If aktvent = .Motor.Artikelnr Then
          Me.Close()
        Else
          Me.UseWaitCursor = True
          Me.Cursor = Cursors.WaitCursor
          Dim ff As String = ""
          ' G starts at 999, inside the accepted window above 100 and below 1000, so construction
          ' types that skip the weight check still pass; 8888 marks an unlisted type and fails
          ' that window.
          Dim G As Single = 999
          With ventilator
            If (.Vorgabe.BAUFORM = "KTRZ_hBKL") Or (.Vorgabe.BAUFORM = "KTRZ_LKF") Or
                      (.Vorgabe.BAUFORM = "KTRZ_tBKL") Or (.Vorgabe.BAUFORM = "KR1_tZ") Or
                      (.Vorgabe.BAUFORM = "KR2_tZ") Or (.Vorgabe.BAUFORM = "KR2_tZ_vkt") Or (.Vorgabe.BAUFORM = "KR1") Or
                      (.Vorgabe.BAUFORM = "VSRZ") Or (.Vorgabe.BAUFORM = "KR1_gr_R") Or (.Vorgabe.BAUFORM = "KR2") Then
              My.Forms.ItemListForm.mot_setzen(ventilator, 1)
              Dim lr As RVent1.Laufrad1 = New RVent1.Laufrad1
              lr.Laufrad_calc(ventilator)
              If (.Vorgabe.BAUFORM = "KTRZ_hBKL") Or (.Vorgabe.BAUFORM = "KTRZ_LKF") Or (.Vorgabe.BAUFORM = "KR1_tZ") Then
                G = getGewichtLR(AppState.OutputService, .Motor.FQ, CSng(.Laufrad.Gewicht.m_Lr), CSng(.Laufrad.Masse.w_Fdyn63))
                ' Example: G = 300 gives capt(359) and still passes the window, so it is shown as
                ' a warning; G = 9999 or 80 gives capt(364) and is rejected below.
                If (G = 9999) Or (G <= 100) Then
                  ff = AppState.Settings.capt(364)
                ElseIf G > 280 Then
                  ff = AppState.Settings.capt(359)
                ElseIf G > 148 Then
                  ff = AppState.Settings.capt(361)
                Else
                  ff = ""
                End If
              Else
                ff = ""
                G = 999
              End If
            Else
              ff = "Bauform unbekannt"
              G = 8888
            End If
          End With
          ' This type is not in the list above, so G is 8888 here, but this branch commits before
          ' G is ever tested.
          If .Vorgabe.BAUFORM = "KTRZ_2seit" Then
            aktvent = ventilator.Motor.Artikelnr
            AppState.ActiveFan = ventilator
            AppState.ActiveFan.Laufrad.Gewicht.I_Lr = AppState.ActiveFan.Vorgabe.MT
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
            Me.Close()

          ElseIf ventilator.Vorgabe.Rechenart > 2 Then 'Laufradberechnung
            Dim rad As RVent1.Laufrad1 = New RVent1.Laufrad1
            rad.Laufrad_calc(ventilator)
            aktvent = ventilator.Motor.Artikelnr
            AppState.ActiveFan = ventilator
            Me.UseWaitCursor = False
            Me.Cursor = Cursors.Default
            Me.Close()
          Else
            Dim ok As Boolean = False

            ' Fehler(1) is the first console message; an admin may skip it when it contains
            ' "Hinweis".
            If UBound(.Konsole.Fehler) > 0 Then
              If (InStr(.Konsole.Fehler(1), "Hinweis") > 0) And AppState.HasAdminRights Then ok = True
            End If
            If (UBound(.Konsole.Fehler) > 0) And (Not ok) Then
              MsgBox(.Konsole.Fehler(1), vbOKOnly + vbExclamation, "Achtung")
              Me.UseWaitCursor = False
              Me.Cursor = Cursors.Default
            Else
              ' Commit only inside the window; a non-empty ff is shown first and kept in
              ' Fehler(0), otherwise the form stays open with the message.
              If (G > 100) And (G < 1000) Then
                If ff <> "" Then
                  MsgBox(ff, vbOKOnly + vbExclamation, "Achtung")
                End If
                .Konsole.Fehler(0) = ff
                aktvent = ventilator.Motor.Artikelnr
                AppState.ActiveFan = ventilator
                AppState.ActiveFan.Laufrad.Gewicht.I_Lr = AppState.ActiveFan.Vorgabe.MT
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
                Me.Close()
              Else
                MsgBox(ff, vbOKOnly + vbExclamation, "Achtung")
                Me.UseWaitCursor = False
                Me.Cursor = Cursors.Default
              End If
            End If
          End If
        End If
      End With
    End If
  End Sub
  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    ' Reloading the catalog and redisplaying the active motor lets a refreshed list be shown; the
    ' button is disabled again until the next toggle.
    ladeMotoren(AppState.OutputService, AppState.CatalogDataSet, AppState.PathSettings)
    eingabe.Refresh()
    eingabe.zeigeMotor(AppState.ActiveFan.Motor)
    eingabe.setAuswahl(eingabe._isActive)
    Button2.Enabled = False
  End Sub

#End Region

End Class
End Namespace
