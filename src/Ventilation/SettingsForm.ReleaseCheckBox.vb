Namespace Ventilation
Partial Class SettingsForm

    ''' <summary>
    ''' The release check box of the type record, under the name the design form reads it by
    ''' (ItemListForm takes its option state from it).
    ''' </summary>
    Friend ReadOnly Property chkSetting As CheckBox
        Get
            Return CheckBox1
        End Get
    End Property

End Class
End Namespace
