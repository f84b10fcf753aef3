' Fills in the captions of the menu items, the form title, the toolbar labels and the display
' panel. There are two lookup paths. Menu captions use an index, read from PayloadReader at a
' fixed offset or given as a literal, that is mapped to text by Settings.capt. Toolbar and other
' labels fetch a resource by id and pass it through TranslateText.
Imports Ventilation

Namespace TELSANIX
    Partial Public Class FrmAnzeige
        Inherits System.Windows.Forms.Form

        ''' <summary>
        ''' Every control used here must already exist, or the assignment throws.
        ''' </summary>
        Private Sub InitializeView()

            With AppState.Settings
                ' The menu indices come from offsets 8900 to 8928, each 4 apart, so swapping two
                ' offsets swaps the captions of their items.
                M_Dat.Text = .capt(PayloadReader.ReadInt32(8900))
                M_Lang.Text = .capt(PayloadReader.ReadInt32(8904))
                M_End.Text = .capt(PayloadReader.ReadInt32(8908))
                ' Unlike its neighbours, this caption index is a fixed literal and is not read
                ' from the payload.
                M_Frage.Text = .capt(5862)
                M_Info.Text = .capt(PayloadReader.ReadInt32(8912))
                M_Help.Text = .capt(PayloadReader.ReadInt32(8916))
                M_About.Text = .capt(PayloadReader.ReadInt32(8920))
                Me.Text = .capt(PayloadReader.ReadInt32(8924))
                ' This is the only label whose text went through CapsFirst, a helper missing from the tree.
                MenuTypenvergleich.Text = .capt(PayloadReader.ReadInt32(8928))
                If If(AppState.ShowPreview, 1, 0) = 2002 Then TSBLblProjekt.Text = AppState.TranslateText(TextResources.GetResource(5075))

                ' Each id fetches the raw resource, which is then translated before it is shown.
                TSBlbl1.Text = AppState.TranslateText(TextResources.GetResource(6261))
                TSBlbl2.Text = AppState.TranslateText(TextResources.GetResource(6288))
                TSBlbl3.Text = AppState.TranslateText(TextResources.GetResource(6303))
                TSBlbl4.Text = AppState.TranslateText(TextResources.GetResource(6320))
                TSBLblPrj.Text = AppState.TranslateText(TextResources.GetResource(6349))
                _menuItem6.Text = AppState.TranslateText(TextResources.GetResource(6374))
                MenuItem4.Text = AppState.TranslateText(TextResources.GetResource(6407))
                MenuItem1.Text = AppState.TranslateText(TextResources.GetResource(5885))

                ' The panel caption follows the same fetch-then-translate path.
                DisplayPanel.Text = AppState.TranslateText(TextResources.GetResource(874))
            End With
        End Sub

    End Class
End Namespace
