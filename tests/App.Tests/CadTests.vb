Imports System.Linq
Imports System.Windows.Forms
Imports Ventilation

''' <summary>
''' The CAD drawing order (MainForm2) from the main window's CAD button, through the form's own
''' handlers: its lists, the housing positions and the OK state, the drawing with its variable
''' table, drawing number and mail, and the mail's confirm-and-retry path.
''' </summary>
Public Class CadTests

    ' A fan chosen on the chart and worked out by the output dialog (which gives it its weight: the
    ' CAD button opens the order only for a fan with a weight).
    Private Shared Function WithDesignedFan() As TELSANIX.FrmAnzeige
        Dim window As TELSANIX.FrmAnzeige = ChooseFan()
        Dim dialog As PrintOptionsForm = My.Forms.PrintOptionsForm
        RunAnswered(AddressOf dialog.Show)
        dialog.Close()
        Return window
    End Function

    ''' <summary>
    ''' Presses the CAD button and runs the action on the order form once it is shown; the notice
    ''' it shows while it loads is closed and noted, an address dialog gets the given address.
    ''' Returns the types of the dialogs seen.
    ''' </summary>
    Private Shared Function OnOrderForm(ByVal window As TELSANIX.FrmAnzeige, ByVal action As Action(Of MainForm2), Optional ByVal address As String = "") As List(Of String)
        Dim seen As New List(Of String)
        Dim shown As Boolean = False
        Dim done As Boolean = False
        Dim answer As EventHandler =
            Sub(sender, e)
                For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    If TypeOf open Is CadNoticeForm Then
                        For Each order As Form In Application.OpenForms.OfType(Of MainForm2)
                            AddHandler order.Shown, Sub() shown = True
                        Next
                    End If
                    If TypeOf open Is CadNoticeForm OrElse TypeOf open Is MailAddressForm Then
                        seen.Add(open.GetType().Name)
                        If TypeOf open Is MailAddressForm Then DirectCast(open, MailAddressForm).AddressTextBox.Text = address : DirectCast(open, MailAddressForm).OkButton.PerformClick() Else open.Close()
                        Exit Sub
                    End If
                Next
                For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    If TypeOf open Is MainForm2 AndAlso shown AndAlso Not done Then
                        done = True
                        seen.Add(open.GetType().Name)
                        Try
                            action(DirectCast(open, MainForm2))
                        Finally
                            If Not open.IsDisposed Then open.Close()
                        End Try
                        Exit Sub
                    End If
                Next
            End Sub
        AddHandler Application.Idle, answer
        Try
            Raise(window.ToolStrip1, "OnItemClicked", New ToolStripItemClickedEventArgs(window.TSBCAD))
        Finally
            RemoveHandler Application.Idle, answer
        End Try
        Return seen
    End Function

    Private Shared Function Items(ByVal box As ComboBox) As String()
        Return box.Items.Cast(Of Object).Select(Function(item) CStr(item)).ToArray()
    End Function

    <Fact>
    Public Sub CadButtonOpensTheOrderWithItsListsAfterTheNotice()
        Dim window As TELSANIX.FrmAnzeige = WithDesignedFan()
        Dim lists As New List(Of String())

        Dim seen As List(Of String) = OnOrderForm(window, Sub(form)
                                                              lists.Add({form.TxtBauform.Text, form.TxtJahr.Text})
                                                              lists.Add(Items(form.CboDreh))
                                                              lists.Add(Items(form.CboStellung))
                                                              lists.Add(Items(form.CboAnsaugkasten))
                                                              lists.Add(Items(form.CboFlanschSS))
                                                              lists.Add(Items(form.CboZubehoer))
                                                              lists.Add({CStr(form.CboZubehoer.Visible), CStr(form.ChkHaube.Visible), CStr(form.ChkIso.Visible), CStr(form.ChkMail.Checked)})
                                                          End Sub)

        Assert.Equal({"CadNoticeForm", "MainForm2"}, seen.ToArray())
        Assert.Equal({"1185", Right(CStr(Year(Now)), 2)}, lists(0))
        Assert.Equal({AppState.Settings.capt(720), AppState.Settings.capt(721)}, lists(1))
        Assert.Equal({" 10197", " 10202", " 10207", " 10214", " 10221", " 10228", " 10235"}, lists(2))
        Assert.Equal({" 10197", " 10221"}, lists(3))
        Assert.Equal({"-", "DIN 24154 R1", "DIN 24154 R2"}, lists(4))
        Assert.Equal({"15937", " 10214", "15944"}, lists(5))
        Assert.Equal({"False", "True", "False", "True"}, lists(6))
    End Sub

    ''' <summary>
    ''' With the chart's "all tables" box checked, the output dialog opened and closed from the
    ''' toolbar keeps the chosen fan, and the CAD button opens the order for it.
    ''' </summary>
    <Fact>
    Public Sub OutputDialogWithAllTablesKeepsTheFanForTheCadOrder()
        Dim window As TELSANIX.FrmAnzeige = ChooseFan()
        Dim type As String = AppState.ActiveFan.Vorgabe.TYP
        window.DisplayPanel.ChkAlle.Checked = True
        ClickToolbar(window, window.TSBDrucken)

        Dim ordered As String = ""
        Dim seen As List(Of String) = OnOrderForm(window, Sub(form) ordered = AppState.ActiveFan.Vorgabe.TYP)

        window.DisplayPanel.ChkAlle.Checked = False
        Assert.Contains("MainForm2", seen)
        Assert.Equal(type, ordered)
    End Sub

    <Fact>
    Public Sub RotationRefillsThePositionsOkNeedsAnOrderOrAnOfferWithPositionAndAccessoriesShowTheirList()
        Dim window As TELSANIX.FrmAnzeige = WithDesignedFan()
        Dim states As New List(Of String)

        OnOrderForm(window, Sub(form)
                                states.Add(CStr(form.BtnOK.Enabled))
                                form.CboStellung.SelectedIndex = 2
                                form.CboDreh.SelectedIndex = 1
                                states.Add(String.Join("|", Items(form.CboStellung)) & "=" & form.CboStellung.Text)
                                form.TxtAngebot.Text = "812"
                                states.Add(CStr(form.BtnOK.Enabled) & CStr(form.TxtAuftrag.Enabled))
                                form.TxtPosition.Text = "3"
                                states.Add(CStr(form.BtnOK.Enabled))
                                form.TxtAngebot.Text = ""
                                form.TxtPosition.Text = ""
                                form.TxtAuftrag.Text = "4711"
                                states.Add(CStr(form.BtnOK.Enabled) & CStr(form.TxtAngebot.Enabled) & CStr(form.TxtPosition.Enabled))
                                Raise(form.EnableCheck, "OnClick", EventArgs.Empty)
                                states.Add(CStr(form.CboZubehoer.Visible))
                            End Sub)

        Assert.Equal({"False", " 10197| 10207| 10214| 10221= 10207", "FalseFalse", "True", "TrueFalseFalse", "True"}, states.ToArray())
    End Sub

    ' A free port on the loopback for an SMTP stand-in of the test, written into the program's
    ' Setup.xml for the test's time.
    Private Shared Function WithSmtpPort(ByVal action As Action(Of String)) As Boolean
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = DirectCast(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim setup As DataSet = RVent2.DataFiles.Load("Setup.xml")
        Dim before As Object = setup.Tables("Setup").Rows(0)("SmtpPort")
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "RadialFansTests", Guid.NewGuid().ToString("N"))
        setup.Tables("Setup").Rows(0)("SmtpPort") = port
        RVent2.DataFiles.Save(setup, "Setup.xml")
        Try
            Using server As New SmtpStandIn.SmtpEmpfaenger(port, folder)
                server.Start()
                action(folder)
            End Using
        Finally
            setup.Tables("Setup").Rows(0)("SmtpPort") = before
            RVent2.DataFiles.Save(setup, "Setup.xml")
        End Try
        Return True
    End Function

    ' The suction flange chosen on the order form opens the accessory editor as a dialog; its
    ' first slot gets a damper from the picker, and the editor is closed again.
    Private Shared Sub PlaceAccessory(ByVal form As MainForm2)
        Dim placed As Boolean = False
        Dim answer As EventHandler =
            Sub(sender, e)
                For Each editor As MainForm5 In Application.OpenForms.OfType(Of MainForm5).ToList()
                    If placed OrElse Not editor.Visible Then Exit Sub
                    placed = True
                    AccessoryTests.Place(editor, 0, "Drosselklappe")
                    editor.Close()
                Next
            End Sub
        AddHandler Application.Idle, answer
        Try
            form.CboFlanschSS.SelectedIndex = 1
        Finally
            RemoveHandler Application.Idle, answer
        End Try
        Assert.True(placed)
    End Sub

    <Fact>
    Public Sub DrawingWritesTheTableWithTheNextNumberAndMailsItToTheCadAddress()
        Dim window As TELSANIX.FrmAnzeige = WithDesignedFan()
        Dim counter As String = AppState.PathSettings.PublicPath & TextResources.GetResource(16400)
        IO.File.WriteAllText(counter, "100041")
        AppState.ActiveFan.Vorgabe.Ausführung.Diffusor = True
        AppState.ActiveFan.Diffusor.B1 = 0.25F
        Dim table As String = ""
        Dim status As String = ""
        WithSmtpPort(Sub(folder)
                         Dim seen As List(Of String) = OnOrderForm(window, Sub(form)
                                                                               form.TxtAuftrag.Text = "4711"
                                                                               form.ChkMail.Checked = True
                                                                               PlaceAccessory(form)
                                                                               form.BtnOK.PerformClick()
                                                                               table = form.CadFileName(14498)
                                                                               status = form.TxtStatus.Text
                                                                           End Sub)
                         Assert.DoesNotContain("MailAddressForm", seen)
                         Dim mails() As String = IO.Directory.GetFiles(folder, "mail-*.eml")
                         Assert.Single(mails)
                         Dim mail As String = IO.File.ReadAllText(mails(0))
                         Assert.Contains("To: cad@localhost", mail)
                         Assert.Contains("56147111449", mail.Replace(vbCrLf & " ", ""))
                         Assert.Equal("1453314533" & AppState.TranslateText("14865"), status)
                     End Sub)
        AppState.ActiveFan.Vorgabe.Ausführung.Diffusor = False

        Assert.Equal("100042", IO.File.ReadAllText(counter))
        Dim rows() As String = IO.File.ReadAllLines(table)
        Assert.Contains("15430" & vbTab & "4711", rows)
        Assert.Contains("15446" & vbTab & "100042", rows)
        Assert.Contains("15603" & vbTab & "250", rows)
        Assert.Contains("15299" & vbTab & " 10197", rows)
        Assert.Contains("16301" & vbTab & "1", rows)
        ' The damper from the editor: its length and weight from the accessory table, its name,
        ' and its inlet end sized to the fan's inlet.
        Assert.Contains("16340116353" & vbTab & "150", rows)
        Assert.Contains("16340116372" & vbTab & "8", rows)
        Assert.Contains("1634011638716155" & vbTab & "Drosselklappe", rows)
        Assert.Contains("1634011638716172" & vbTab & "200", rows)
    End Sub

    <Fact>
    Public Sub MailWithoutReceiverAsksForTheAddressAndSendsAgain()
        Dim window As TELSANIX.FrmAnzeige = WithDesignedFan()
        Dim cadMail As String = AppState.PathSettings.CadMail
        AppState.PathSettings.CadMail = ""
        Try
            WithSmtpPort(Sub(folder)
                             Dim seen As List(Of String) = OnOrderForm(window, Sub(form)
                                                                                   form.TxtAuftrag.Text = "4712"
                                                                                   form.ChkMail.Checked = True
                                                                                   form.BtnOK.PerformClick()
                                                                               End Sub, "cad@localhost")
                             Assert.Contains("MailAddressForm", seen)
                             Assert.Single(IO.Directory.GetFiles(folder, "mail-*.eml"))
                         End Sub)
        Finally
            AppState.PathSettings.CadMail = cadMail
        End Try
    End Sub
End Class
