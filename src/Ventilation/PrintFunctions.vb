Imports RVent2

Namespace Ventilation
''' <summary>
''' The plain helpers that the output dialog (PrintOptionsForm) calls by name: its header field
''' getters, the text joiners, the close step, the program revision, the recalculation steps of an
''' option change and the sheet renderer for a printer page, a picture or a PDF page.
''' </summary>
Friend Module PrintFunctions

#Region "Header fields of the output dialog (slots 0 to 8 of Kopfdaten.Kopftext)"
    Friend Function GetMaPForm(ByVal form As PrintOptionsForm) As String
        Return form.FirstTextBox.Text
    End Function
    Friend Function GetMaPForm_KD(ByVal form As PrintOptionsForm) As String
        Return form.SecondTextBox.Text
    End Function
    Friend Function GetMaPForm_QS(ByVal form As PrintOptionsForm) As String
        Return form.ThirdTextBox.Text
    End Function
    Friend Function GetMaPForm_KO(ByVal form As PrintOptionsForm) As String
        Return form.FourthTextBox.Text
    End Function
    Friend Function GetMaPForm_AB(ByVal form As PrintOptionsForm) As String
        Return form.FifthTextBox.Text
    End Function
    Friend Function GetMaPFormPrüf_Zusatz(ByVal form As PrintOptionsForm) As String
        Return form.SixthTextBox.Text
    End Function
    Friend Function GetMaPFormEinst(ByVal form As PrintOptionsForm) As String
        Return form.SeventhTextBox.Text
    End Function
    Friend Function GetMaPFormSchw(ByVal form As PrintOptionsForm) As String
        Return form.EighthTextBox.Text
    End Function
    Friend Function GetMaPFormInfo(ByVal form As PrintOptionsForm) As String
        Return form.NinthTextBox.Text
    End Function
#End Region

    ''' <summary>Appends a text to a footer text (the 2-argument form of the footer joiner).</summary>
    Friend Function ReplaceText(ByVal text As String, ByVal addition As String) As String
        Return String.Concat(text, addition)
    End Function

    ''' <summary>Appends a separator and a text to a footer text.</summary>
    Friend Function ReplaceText(ByVal text As String, ByVal separator As String, ByVal addition As String) As String
        Return String.Concat(text, separator, addition)
    End Function

    ''' <summary>Ends a closed dialog: its resources are released.</summary>
    Friend Sub BeendeMe(ByVal form As Form)
        form.Dispose()
    End Sub

    ''' <summary>The program revision stamped into a recalculated fan.</summary>
    Friend Function VENTCALCRevision() As String
        Return Application.ProductVersion
    End Function

    ''' <summary>
    ''' Chooses the fan's motor anew (RVent1 Laufrad1.MotorBerechnen); a fan without a fitting motor
    ''' gets an entry in Konsole.Fehler.
    ''' </summary>
    Friend Sub UpdateMotor(ByVal rad As RVent1.Laufrad1, ByRef fan As obj_Ventilator, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal stufen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        rad.MotorBerechnen(fan, preise, codes, stufen, pfade, reserve)
    End Sub

    ''' <summary>Works out the fan's weight and price anew (RVent1 Laufrad1.GewichtPreisBerechnen).</summary>
    Friend Sub UpdateGewichtPreis(ByVal rad As RVent1.Laufrad1, ByRef fan As obj_Ventilator, ByVal werkstoffe() As obj_Werkstoff, ByVal preise() As Decimal, ByVal codes() As obj_AKZ3, ByVal stufen() As Boolean, ByVal pfade As obj_Daten, ByVal reserve As Decimal)
        rad.GewichtPreisBerechnen(fan, werkstoffe, preise, codes, stufen, pfade, reserve)
    End Sub

    ''' <summary>
    ''' Reloads the captions and print texts for the settings' languages from the caption table of
    ''' the material data, as the settings step of the print button does (SettingsSaver).
    ''' </summary>
    Friend Sub SaveSettings(ByVal service As Ausgabe, ByRef settings As obj_Einstellungen, ByVal mode As Integer, ByVal name As String)
        SettingsSaver.Apply(service, settings, mode, AppState.MaterialDataSet.Tables(TextResources.GetResource(6237)))
    End Sub

    ''' <summary>
    ''' Draws page Seite of the print options on a printer page or a picture (Graphics, units of
    ''' the target): the printable area breite x hoehe at x0, y0 of a sheet blattBreite x
    ''' blattHoehe, with the stamp text stand (date or revision).
    ''' </summary>
    Friend Sub DrawVentilatorSheet(ByVal service As Ausgabe, ByVal fan As obj_Ventilator, ByVal preise As Obj_Preisliste, ByVal g As Graphics, ByVal optionen As obj_DruckOptionen, ByVal woerterbuch(,) As String, ByVal intern As Boolean, ByVal pfade As obj_Daten, ByVal breite As Single, ByVal hoehe As Single, ByVal x0 As Single, ByVal y0 As Single, ByVal blattBreite As Single, ByVal blattHoehe As Single, ByVal stand As Object)
        service.BlattZeichnen(New GdiBlatt(g), fan, preise, optionen, woerterbuch, intern, pfade, breite, hoehe, x0, y0, blattBreite, blattHoehe, CStr(stand))
    End Sub

    ''' <summary>The same page on a PDF page (units of points).</summary>
    Friend Sub DrawVentilatorSheet(ByVal service As Ausgabe, ByVal fan As obj_Ventilator, ByVal preise As Obj_Preisliste, ByVal g As PdfSharp.Drawing.XGraphics, ByVal optionen As obj_DruckOptionen, ByVal woerterbuch(,) As String, ByVal intern As Boolean, ByVal pfade As obj_Daten, ByVal breite As Single, ByVal hoehe As Single, ByVal x0 As Single, ByVal y0 As Single, ByVal blattBreite As Single, ByVal blattHoehe As Single, ByVal stand As Object)
        service.BlattZeichnen(New PdfBlatt(g), fan, preise, optionen, woerterbuch, intern, pfade, breite, hoehe, x0, y0, blattBreite, blattHoehe, CStr(stand))
    End Sub

End Module

''' <summary>The footer text joiner of the output engine (PrintOptionsForm.PagePlanning).</summary>
Friend NotInheritable Class vbc
    Friend Shared Function AddStrCR(ByVal text As String, ByVal addition As String) As String
        Return String.Concat(text, addition)
    End Function
    Friend Shared Function AddStrCR(ByVal text As String, ByVal separator As String, ByVal addition As String) As String
        Return String.Concat(text, separator, addition)
    End Function
End Class

''' <summary>
''' Stages of a recalculation (one flag each in the array that the recalculation steps get) and the
''' conversion of a motor's frame height into the shaft height it needs on the console.
''' </summary>
Friend NotInheritable Class Werte
    Friend Enum Stufen
        Install = 0
        Durchsatz = 1
        Lage = 2
        Deckblatt = 3
        AKZ = 4
        Motor = 5
        Auftragsdaten = 6
        Plazierung = 7
        Fundament = 8
        MaxIndex = 8
    End Enum
    ''' <summary>Frame height H (mm) to shaft height (mm).</summary>
    Friend Const Umrechnung2400 As Decimal = 1D
    ''' <summary>Motor underlay (mm) added to the frame height.</summary>
    Friend Const Umrechnung2500 As Decimal = 10D
End Class

''' <summary>What an option change of the output dialog recalculates (LoadParameters).</summary>
Friend Enum CallUpBerechnung
    ''' <summary>Motor point, motor, weight and price.</summary>
    Zeichnungen = 1
    ''' <summary>Weight and price.</summary>
    Preisänderung = 2
    ''' <summary>Motor, weight and price.</summary>
    Gewichtsänderung = 3
    ''' <summary>Weight and price after a new console position.</summary>
    BerechnetA3 = 4
End Enum
End Namespace
