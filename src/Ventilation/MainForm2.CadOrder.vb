Namespace Ventilation
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The drawing order, the OK button's job (OnConfirmClick): the CAD record is sized anew and
    ''' filled with the variable table of the fan (PopulateCadData, with the next drawing number
    ''' from the shared counter file, and its inlet-box position, WriteInletBoxPosition), of its
    ''' diffusor (WriteDiffusorParameters) and of its accessories (BuildAccessoryTables); entries
    ''' bound to a table are taken over as plain rows (InsertEntry). The two CAD files are written to the temp folder and, when the mail box is
    ''' checked, mailed to the CAD address (SendCadMail), which shows its outcome in the status
    ''' field; the form stays open for it (the close button closes it).
    ''' </summary>
    Private Sub ConfirmSettings()
        AppState.PathSettings.eMail.sendemail = ChkMail.Checked
        ReDim _cadDataItems(0)
        PopulateCadData()
        WriteInletBoxPosition()
        WriteDiffusorParameters()
        BuildAccessoryTables()
        InsertEntry()
        WriteCadFiles()
        If AppState.PathSettings.eMail.sendemail Then SendCadMail()
    End Sub

    ''' <summary>
    ''' Writes the record's two files that SendCadMail attaches (temp folder, text 6208, the padded
    ''' order number and the extensions 14498 and 14507): the first holds every row of the
    ''' variable table (CAD variable, value), the second the rows that name an LBP table (LBP
    ''' table, CAD variable, value). Fields are separated by tabs.
    ''' </summary>
    Private Sub WriteCadFiles()
        Dim cad As New List(Of String)
        Dim lbp As New List(Of String)
        With _cadDataItems(0)
            For i As Integer = 0 To UBound(.CADWert)
                ' Rows the accessory tables reserved but did not fill are left out.
                If .CADVariable(i) Is Nothing AndAlso .CADWert(i) Is Nothing Then Continue For
                cad.Add(.CADVariable(i) & vbTab & .CADWert(i))
                If .LBPVariable(i) <> "" Then lbp.Add(.LBPVariable(i) & vbTab & .CADVariable(i) & vbTab & .CADWert(i))
            Next
        End With
        IO.File.WriteAllLines(CadFileName(14498), cad, System.Text.Encoding.Default)
        IO.File.WriteAllLines(CadFileName(14507), lbp, System.Text.Encoding.Default)
    End Sub

    ''' <summary>The path of a CAD file as SendCadMail attaches it.</summary>
    Friend Function CadFileName(ByVal extension As Integer) As String
        Return AppState.PathSettings.TempPath & TextResources.GetResource(6208) & PaddedOrderNumber() & TextResources.GetResource(extension)
    End Function
End Class
End Namespace
