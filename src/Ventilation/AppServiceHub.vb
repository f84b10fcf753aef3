Namespace Ventilation
''' <summary>
''' The program's renamed My: each name under Forms gives the default instance of the form that
''' the code means by it.
''' </summary>
Friend Module AppServiceHub
    Friend ReadOnly Forms As New FormNames

    Friend NotInheritable Class FormNames

        Friend ReadOnly Property CalcTypeWarningForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property MainForm As TELSANIX.FrmAnzeige
            Get
                Return My.Forms.FrmAnzeige
            End Get
        End Property

        Friend ReadOnly Property ResultForm As TELSANIX.FrmAnzeige
            Get
                Return My.Forms.FrmAnzeige
            End Get
        End Property

        Friend ReadOnly Property MainView As ProjectListForm
            Get
                Return My.Forms.ProjectListForm
            End Get
        End Property
        Friend ReadOnly Property CancelConfirmForm As TELSANIX.FrmEingabe
            Get
                Return My.Forms.FrmEingabe
            End Get
        End Property

        Friend ReadOnly Property GasForm As GasMixForm
            Get
                Return My.Forms.GasMixForm
            End Get
        End Property

        Friend ReadOnly Property InputForm As ItemListForm
            Get
                Return My.Forms.ItemListForm
            End Get
        End Property

        Friend ReadOnly Property ItemListForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property GridForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property PrintForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property MaterialForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property ResultsForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property StressTableForm As ItemListForm
            Get
                Return InputForm
            End Get
        End Property

        Friend ReadOnly Property CadForm As MainForm2
            Get
                Return My.Forms.MainForm2
            End Get
        End Property

        Friend ReadOnly Property PrintConfirmForm As PrintOptionsForm
            Get
                Return My.Forms.PrintOptionsForm
            End Get
        End Property

        ' The CAD order form's accessory editor (MainForm2.OnFormClosed disposes it, the flange
        ' detail opens it).
        Friend ReadOnly Property ListForm As MainForm5
            Get
                Return My.Forms.MainForm5
            End Get
        End Property

        Friend ReadOnly Property DetailForm As MainForm5
            Get
                Return ListForm
            End Get
        End Property

        ' The notice that the CAD order form shows on open.
        Friend ReadOnly Property LinkedForm As CadNoticeForm
            Get
                Return My.Forms.CadNoticeForm
            End Get
        End Property

        ' The address dialog before the CAD mail's retry.
        Friend ReadOnly Property ConfirmForm As MailAddressForm
            Get
                Return My.Forms.MailAddressForm
            End Get
        End Property
    End Class

    Friend ReadOnly ControlKeys As New ControlKeyNames

    ''' <summary>
    ''' A second form collection of the renamed My: SelectedKey is the borderless pick list
    ''' (ItemListForm2, designer name "VirtualKeyboard") that the design form's mouse-down closes.
    ''' </summary>
    Friend NotInheritable Class ControlKeyNames
        Friend ReadOnly Property SelectedKey As ItemListForm2
            Get
                Return My.Forms.ItemListForm2
            End Get
        End Property

        ' The CAD order form's cancel prompt.
        Friend ReadOnly Property Prompt As CadPromptForm
            Get
                Return My.Forms.CadPromptForm
            End Get
        End Property
    End Class
End Module
End Namespace
