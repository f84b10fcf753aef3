Imports Ventilation

Namespace TELSANIX
    Partial Public Class FrmAnzeige
        Inherits System.Windows.Forms.Form

        Private Sub InitializeView()

            With AppState.Settings
                LblLueftungsanlagen.Text = .capt(8900)
                LblZusZuluftanlage.Text = .capt(8904)
                LblZusAbluftanlage.Text = .capt(8908)
                LblWWBedarf.Text = .capt(5862)
                LblWWBedarfsdaten.Text = .capt(8912)
                LblWWDefaultWerte.Text = .capt(8916)
                LblKName.Text = .capt(8920)
                Me.Text = .capt(8924)
                ' This is the only label whose text goes through CapsFirst.
                LblkOrt.Text = CapsFirst(.capt(8928), True)
                If If(AppState.ShowPreview, 1, 0) = 2002 Then LblJAZ.Text = AppState.TranslateText(AppState.Settings.caption(5075))

                ' From here on, texts come from caption and pass through TranslateText. The capt
                ' lookups above are assigned unchanged.
                LblHZ.Text = AppState.TranslateText(AppState.Settings.caption(6261))
                LblHZf.Text = AppState.TranslateText(AppState.Settings.caption(6288))
                LblZullInkTeH.Text = AppState.TranslateText(AppState.Settings.caption(6303))
                LblZullInkTeHf.Text = AppState.TranslateText(AppState.Settings.caption(6320))
                LblAbluInkTeH.Text = AppState.TranslateText(AppState.Settings.caption(6349))
                LblAbluInkTehF.Text = AppState.TranslateText(AppState.Settings.caption(6374))
                LblLueftg.Text = AppState.TranslateText(AppState.Settings.caption(6407))
                LblAllgemein.Text = AppState.TranslateText(AppState.Settings.caption(5885))

                ' DisplayPanel is a field that this method does not set. It must be assigned
                ' before InitializeView runs, or this line throws a NullReferenceException.
                DisplayPanel.Text = AppState.TranslateText(AppState.Settings.caption(874))
            End With
        End Sub

    End Class
End Namespace
