Namespace Ventilation
''' <summary>
''' The CAD helper module that the order form's variable table (MainForm2.PopulateCadData) calls:
''' the design for the CAD, value-to-text conversion, and the form-reading helpers, each of which
''' reads one entry of the order form. Written from their callers; the module itself is not in the
''' tree.
''' </summary>
Friend Module ModulVar

    ''' <summary>The fan's design as the order form shows it.</summary>
    Friend Function RetBauform(ByVal form As MainForm2) As String
        Return form.TxtBauform.Text
    End Function

    ''' <summary>The design as the CAD variable table names it (the shown design, trimmed).</summary>
    Friend Function RetBauformACAD(ByVal bauform As String) As String
        Return Trim(bauform)
    End Function

    ''' <summary>A value of the variable table as text, trimmed; Nothing gives "".</summary>
    Friend Function Y_StehV(ByVal value As Object) As String
        If value Is Nothing Then Return ""
        Return Trim(CStr(value))
    End Function

    ''' <summary>A number (the rotation's index) as text.</summary>
    Friend Function Y_StehTxt(ByVal value As Integer) As String
        Return CStr(value)
    End Function

    ''' <summary>Hood chosen (design 1185).</summary>
    Friend Function RHaube(ByVal form As MainForm2) As Boolean
        Return form.ChkHaube.Checked
    End Function

    ''' <summary>The housing position.</summary>
    Friend Function RetStell(ByVal form As MainForm2) As String
        Return form.CboStellung.Text
    End Function

    ''' <summary>The rotation's index.</summary>
    Friend Function RetDreh(ByVal form As MainForm2) As Integer
        Return form.CboDreh.SelectedIndex
    End Function

    ''' <summary>The inner/outer design check box.</summary>
    Friend Function RRend(ByVal form As MainForm2) As Boolean
        Return form.ChkInEx.Checked
    End Function

    ''' <summary>
    ''' True when no order number is given: the drawing is then numbered by the offer number and
    ''' its position.
    ''' </summary>
    Friend Function RAuflaufereinstellung(ByVal form As MainForm2) As Boolean
        Return form.TxtAuftrag.Text = ""
    End Function

    ''' <summary>The offer number.</summary>
    Friend Function FBrennAN(ByVal form As MainForm2) As String
        Return form.TxtAngebot.Text
    End Function

    ''' <summary>The offer position.</summary>
    Friend Function FBrennAN1(ByVal form As MainForm2) As String
        Return form.TxtPosition.Text
    End Function

    ''' <summary>The order number.</summary>
    Friend Function FAufnListe1(ByVal form As MainForm2) As String
        Return form.TxtAuftrag.Text
    End Function

    ''' <summary>The heat exchanger entry.</summary>
    Friend Function WTauscher(ByVal form As MainForm2) As String
        Return form.TxtWTauscher.Text
    End Function

    ''' <summary>Anti-vibration mounts chosen.</summary>
    Friend Function Schwing(ByVal form As MainForm2) As Boolean
        Return form.ChkSchwing.Checked
    End Function

    ''' <summary>Base frame chosen.</summary>
    Friend Function Graham(ByVal form As MainForm2) As Boolean
        Return form.ChkGrundrahmen.Checked
    End Function

    ''' <summary>Duct bend chosen.</summary>
    Friend Function Kanalbogen(ByVal form As MainForm2) As Boolean
        Return form.ChkKanalbogen.Checked
    End Function

    ''' <summary>Insulation chosen.</summary>
    Friend Function IsoTxt(ByVal form As MainForm2) As Boolean
        Return form.ChkIso.Checked
    End Function

    ''' <summary>The insulation entry.</summary>
    Friend Function RetIsoTxt(ByVal form As MainForm2) As String
        Return form.TxtIso.Text
    End Function

    ''' <summary>The first comment.</summary>
    Friend Function FKomTXT(ByVal form As MainForm2) As String
        Return form.TxtKommentar.Text
    End Function

    ''' <summary>The second comment.</summary>
    Friend Function FKomTXT1(ByVal form As MainForm2) As String
        Return form.TxtKommentar1.Text
    End Function

    ''' <summary>The third comment.</summary>
    Friend Function FKomTXT2(ByVal form As MainForm2) As String
        Return form.TxtKommentar2.Text
    End Function
End Module
End Namespace
