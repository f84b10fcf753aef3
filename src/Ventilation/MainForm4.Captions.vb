Namespace Ventilation
Partial Friend Class MainForm4
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent2()
        With AppState.Settings
            Velvet.SetContent(HandleSlot084.GetValue(Me), .capt(PayloadReader.ReadInt32(60436)))
            TextSetter.SetContent(SingletonHolder034.GetValue(Me), .capt(PayloadReader.ReadInt32(60440)))
            TextSetter.SetContent(NameLabelAccessor.GetValue(Me), .capt(PayloadReader.ReadInt32(60444)))
            TextSetter.SetContent(HandleSlot030.GetValue(Me), .capt(PayloadReader.ReadInt32(60448)))
            TextSetter.SetContent(Anvil.GetValue(Me), .capt(PayloadReader.ReadInt32(60452)))
            TextSetter.SetContent(SentinelHolder135.GetValue(Me), .capt(PayloadReader.ReadInt32(60456)))
            TextSetter.SetContent(InstanceHolder0212.GetValue(Me), .capt(PayloadReader.ReadInt32(60460)))
            TextSetter.SetContent(SingletonHolder130.GetValue(Me), .capt(PayloadReader.ReadInt32(60464)))
            TextSetter.SetContent(Sentinel0753.GetValue(Me), .capt(PayloadReader.ReadInt32(60468)))
            TextSetter.SetContent(Sentinel069.GetValue(Me), .capt(PayloadReader.ReadInt32(60472)))
            TextSetter.SetContent(Sentinel0464.GetValue(Me), .capt(PayloadReader.ReadInt32(60476)))
            TextSetter.SetContent(InstanceHolder0762.GetValue(Me), .capt(PayloadReader.ReadInt32(60480)))
            TextSetter.SetContent(SingletonHolder1392.GetValue(Me), .capt(PayloadReader.ReadInt32(60484)))
            TextSetter.SetContent(Brook.GetValue(Me), HandleSlot133.Concat(.capt(PayloadReader.ReadInt32(60488)), TextResources.GetResource(6447), .capt(PayloadReader.ReadInt32(60492)), TextResources.GetResource(27242)))
            TextSetter.SetContent(Honeysuckle.GetValue(Me), .capt(PayloadReader.ReadInt32(60496)))
            Velvet.SetContent(SentinelHolder145.GetValue(Me), .capt(PayloadReader.ReadInt32(60500)))
            Velvet.SetContent(SecondRadioButtonAccessor.GetValue(Me), .capt(PayloadReader.ReadInt32(60504)))
        End With
    End Sub

End Class
End Namespace
