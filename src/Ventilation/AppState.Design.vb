Namespace Ventilation
Partial Module AppState

    ''' <summary>
    ''' Reloads the execution variant lists of the design form from the shipped catalogue file
    ''' (variant table 13563, type variants table 34), as the start-up does into ExecutionList.
    ''' The design form calls it when the list is not loaded; the user right it passes does not
    ''' change what the catalogue holds.
    ''' </summary>
    Friend Sub Resize_load(ByVal service As RVent2.Ausgabe, ByRef list As RVent2.obj_AusführungsAuflistung, ByVal paths As RVent2.obj_Daten, ByVal right As Boolean)
        Dim catalog As DataSet = RVent2.DataFiles.Load("Katalog.xml")
        service.AusfuehrungenLaden(list, catalog.Tables(TextResources.GetResource(13563)))
        service.AusfuehrungenErgaenzen(list, catalog.Tables(TextResources.GetResource(34)))
    End Sub

End Module
End Namespace
