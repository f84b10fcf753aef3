' Control getters of the fan design form (ItemListForm): each takes the form and returns one of
' its controls; the comment names the control's job on the form.
Namespace Ventilation

' Caption label 28.
Friend NotInheritable Class Amaryllis
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label28
    End Function
End Class

' Caption label 9 (unit of the maximum temperature).
Friend NotInheritable Class AmberLantern
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label9
    End Function
End Class

' Caption label 51.
Friend NotInheritable Class AmberLedger
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label51
    End Function
End Class

' ATEX check box.
Friend NotInheritable Class AtexField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxATEX
    End Function
End Class

' ATEX check box.
Friend NotInheritable Class AtexRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxATEX
    End Function
End Class

' Third LVRE option (LVRE3x).
Friend NotInheritable Class BasaltLedger
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox3
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Caption label 45.
Friend NotInheritable Class BasaltRelay
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label45
    End Function
End Class

' Motor value M_BMnps.
Friend NotInheritable Class BasaltVault
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot08
    End Function
End Class

' Unit of the flow.
Friend NotInheritable Class CaptionTarget01
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label6
    End Function
End Class

' Unit of the inlet temperature.
Friend NotInheritable Class CaptionTarget02
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label8
    End Function
End Class

' Caption of the LBA list.
Friend NotInheritable Class CaptionTarget03
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label13
    End Function
End Class

' Caption label 20.
Friend NotInheritable Class CaptionTarget04
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label20
    End Function
End Class

' Caption of the inlet-box number list.
Friend NotInheritable Class CaptionTarget05
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label23
    End Function
End Class

' Caption of the housing number list.
Friend NotInheritable Class CaptionTarget06
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label25
    End Function
End Class

' Caption label 29.
Friend NotInheritable Class CaptionTarget07
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label29
    End Function
End Class

' Caption label 33.
Friend NotInheritable Class CaptionTarget08
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label33
    End Function
End Class

' Caption label 40.
Friend NotInheritable Class CaptionTarget09
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label40
    End Function
End Class

' Caption label 48.
Friend NotInheritable Class CaptionTarget10
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label48
    End Function
End Class

' Caption label 50.
Friend NotInheritable Class CaptionTarget11
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label50
    End Function
End Class

' Berechnen menu item.
Friend NotInheritable Class CaptionTarget12
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.BerechnenToolStripMenuItem
    End Function
End Class

' Status bar label.
Friend NotInheritable Class CaptionTarget13
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripStatusLabel
        Return form.ToolStripStatusLabel1
    End Function
End Class

' Impeller report tab.
Friend NotInheritable Class CaptionTarget14
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage3
    End Function
End Class

' Console weights tab.
Friend NotInheritable Class CaptionTarget15
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage5
    End Function
End Class

' FEPA check box.
Friend NotInheritable Class CaptionTarget16
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxFEPA
    End Function
End Class

' ATEX check box.
Friend NotInheritable Class CaptionTarget17
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxATEX
    End Function
End Class

' Summary data grid.
Friend NotInheritable Class Cedar
    Friend Shared Function Apply(ByVal form As ItemListForm) As DataGridView
        Return form.GridDaten
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As DataGridView
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As DataGridView
        Return Apply(form)
    End Function
End Class

' Impeller width b1.
Friend NotInheritable Class CedarVault
    Friend Shared Function Execute(ByVal form As ItemListForm) As TextBox
        Return form.TextBoxB1
    End Function
End Class

' Design type list.
Friend NotInheritable Class ClientFieldHolder
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox1
    End Function
End Class

' Design type list.
Friend NotInheritable Class DesignField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox1
    End Function
End Class

' Summary data grid.
Friend NotInheritable Class Dianthus
    Friend Shared Function Invoke(ByVal form As ItemListForm) As DataGridView
        Return form.GridDaten
    End Function
End Class

' Diffuser loss coefficient list.
Friend NotInheritable Class DiffuserZetaField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox15
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Diffuser number list.
Friend NotInheritable Class DiffusorNumberRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox11
    End Function
End Class

' Caption of the first blade angle.
Friend NotInheritable Class DriftBeacon
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label15
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Label
        Return GetControl(form)
    End Function
End Class

' Motor value M_tAnpd.
Friend NotInheritable Class DriftVault
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot16
    End Function
End Class

' Given blade count (SZVorgabe).
Friend NotInheritable Class Eaves
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox9
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Status bar label (elapsed time).
Friend NotInheritable Class Edelweiss
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripStatusLabel
        Return form.ToolStripStatusLabel1
    End Function
End Class

' Caption label 42.
Friend NotInheritable Class Elm
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label42
    End Function
End Class

' Caption of the inlet temperature.
Friend NotInheritable Class EmberMarker
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label3
    End Function
End Class

' FEPA check box.
Friend NotInheritable Class FepaField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxFEPA
    End Function
End Class

' FEPA check box.
Friend NotInheritable Class FepaRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxFEPA
    End Function
End Class

' Batch list menu item.
Friend NotInheritable Class Fern
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.BatchListeToolStripMenuItem
    End Function
End Class

' Second LVSR option (LVSR2).
Friend NotInheritable Class FifthCheckBoxRef
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox5
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' In-cell text editor of the report grid.
Friend NotInheritable Class FlintLantern
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.CTxt1
    End Function
End Class

' Frequency field.
Friend NotInheritable Class FlowInputRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox5
    End Function
End Class

' Flow field.
Friend NotInheritable Class FlowRateField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

' The form itself.
Friend NotInheritable Class FormRef
    Friend Shared Function Apply(ByVal form As ItemListForm) As ItemListForm
        Return form
    End Function
End Class

' First LVSR option (LVSR1).
Friend NotInheritable Class FourthCheckBoxRef
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox4
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Frequency field.
Friend NotInheritable Class FrequencyField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return form.TextBox5
    End Function
End Class

' Frequency field.
Friend NotInheritable Class FrequencyRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox5
    End Function
End Class

' "D2s given" option.
Friend NotInheritable Class Gulf
    Friend Shared Function Apply(ByVal form As ItemListForm) As RadioButton
        Return form.BtnLrd2s
    End Function
    Friend Shared Function Execute(ByVal form As ItemListForm) As RadioButton
        Return Apply(form)
    End Function
End Class

' Fourth step button (pressure down).
Friend NotInheritable Class HandleSlot013
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP4
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return GetControl(form)
    End Function
End Class

' Third step button (flow up).
Friend NotInheritable Class HandleSlot033
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP3
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return GetControl(form)
    End Function
End Class

' Sixth step button (pressure up).
Friend NotInheritable Class HandleSlot058
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP6
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return GetControl(form)
    End Function
End Class

' Caption label 44.
Friend NotInheritable Class HandleSlot095
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label44
    End Function
End Class

' Straight blades (SZgerade).
Friend NotInheritable Class HandleSlot097
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox8
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Shaft (Welle).
Friend NotInheritable Class HandleSlot119
    Friend Shared Function Apply(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox12
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return Apply(form)
    End Function
End Class

' Copy item of the grid menu.
Friend NotInheritable Class HandleSlot147
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.CopyToolStripMenuItem
    End Function
End Class

' Inlet temperature given (Temp1).
Friend NotInheritable Class InletTempField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.TmpBox1
    End Function
End Class

' AKZ1 list.
Friend NotInheritable Class InstanceHolder0032
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Variable D2 (D2VAR), shown for the design series.
Friend NotInheritable Class InstanceHolder0062
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox15
    End Function
End Class

' VL list.
Friend NotInheritable Class InstanceHolder0192
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox10
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Blade variant list (SFVar).
Friend NotInheritable Class InstanceHolder047
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox9
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Caption of the EVar list.
Friend NotInheritable Class InstanceHolder05
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label18
    End Function
End Class

' Caption of the LVRE list.
Friend NotInheritable Class InstanceHolder0610
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label14
    End Function
End Class

' Schaufelgeometrie menu item.
Friend NotInheritable Class InstanceHolder066
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.SchaufelgeometrieToolStripMenuItem
    End Function
End Class

' Ansicht menu item.
Friend NotInheritable Class InstanceHolder0752
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.AnsichtToolStripMenuItem
    End Function
End Class

' Maximum temperature given (Temp2).
Friend NotInheritable Class InstanceHolder087
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.TmpBox2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Blade option (Zsch).
Friend NotInheritable Class InstanceHolder092
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox10
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Beenden menu item.
Friend NotInheritable Class InstanceHolder0982
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.BeendenToolStripMenuItem
    End Function
End Class

' Caption of the maximum temperature.
Friend NotInheritable Class InstanceHolder1032
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label4
    End Function
End Class

' Caption of the VL list.
Friend NotInheritable Class InstanceHolder1073
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label27
    End Function
End Class

' Caption label 36.
Friend NotInheritable Class InstanceHolder1322
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label36
    End Function
End Class

' AKZ2 list.
Friend NotInheritable Class InstanceHolder242
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox3
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Caption of the pressure.
Friend NotInheritable Class InstanceHolder282
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label2
    End Function
End Class

' First blade angle (beta1).
Friend NotInheritable Class InstanceHolder432
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return form.TxtInput1
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return GetControl(form)
    End Function
End Class

' Motor value M_PA.
Friend NotInheritable Class InstanceHolder47
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot20
    End Function
End Class

' Caption label 21.
Friend NotInheritable Class InstanceHolder67
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label21
    End Function
End Class

' Caption of the pole-pair list.
Friend NotInheritable Class InstanceHolder86
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label5
    End Function
End Class

' Second blade angle (beta2).
Friend NotInheritable Class InstanceHolder87
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return form.TxtInput2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return GetControl(form)
    End Function
End Class

' EVar list.
Friend NotInheritable Class Iris2
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox7
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Motor value M_tAnps.
Friend NotInheritable Class IrisTide
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot14
    End Function
End Class

' Motor value M_tAth.
Friend NotInheritable Class Ivory
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot18
    End Function
End Class

' Housing number list (Geh_Nr).
Friend NotInheritable Class JasperAnchor
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox14
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Confirm button.
Friend NotInheritable Class Jetty2
    Friend Shared Function Execute(ByVal form As ItemListForm) As Button
        Return form.Button1
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return Execute(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return Execute(form)
    End Function
End Class

' Diffuser.
Friend NotInheritable Class Jib
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox14
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Flow field.
Friend NotInheritable Class LimitFieldAccessor
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

' Caption of the material group list.
Friend NotInheritable Class LumenAnchor
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label26
    End Function
End Class

' Caption label 37.
Friend NotInheritable Class Maple
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label37
    End Function
End Class

' Check box under the 3-D view.
Friend NotInheritable Class CheckBox16Accessor
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox16
    End Function
End Class

' Diffuser number list.
Friend NotInheritable Class Mire
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox11
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Caption label 35.
Friend NotInheritable Class Narcissus
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label35
    End Function
End Class

' Caption of the second AKZ3 list.
Friend NotInheritable Class Nasturtium
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label84
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Label
        Return GetControl(form)
    End Function
End Class

' Impeller diameter D1s.
Friend NotInheritable Class OnyxAnchor
    Friend Shared Function Apply(ByVal form As ItemListForm) As TextBox
        Return form.TxtLrd1s
    End Function
    Friend Shared Function Execute(ByVal form As ItemListForm) As TextBox
        Return Apply(form)
    End Function
End Class

' First step button (flow down).
Friend NotInheritable Class OptionField
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP1
    End Function
End Class

' ATEX check box.
Friend NotInheritable Class OptionHolderA
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxATEX
    End Function
End Class

' FEPA check box.
Friend NotInheritable Class OptionHolderB
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBoxFEPA
    End Function
End Class

' First step button (flow down).
Friend NotInheritable Class OptionSlot
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return form.BtnNP1
    End Function
End Class

' Maximum temperature given (Temp2).
Friend NotInheritable Class Orbit2
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.TmpBox2
    End Function
End Class

' Second AKZ3 list.
Friend NotInheritable Class Orchid2
    Friend Shared Function Apply(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox17
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return Apply(form)
    End Function
End Class

' Motor value M_Ad.
Friend NotInheritable Class ParamAd
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot03
    End Function
End Class

' Motor value M_cA.
Friend NotInheritable Class ParamCA
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot19
    End Function
End Class

' Motor value M_LMnp.
Friend NotInheritable Class ParamLMnp
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot05
    End Function
End Class

' Motor value M_LMzu.
Friend NotInheritable Class ParamLMzu
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot07
    End Function
End Class

' Motor value M_tAzus.
Friend NotInheritable Class ParamTAzus
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot15
    End Function
End Class

' Caption label 22.
Friend NotInheritable Class Pier
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label22
    End Function
End Class

' Datei menu item.
Friend NotInheritable Class Pine2
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.DateiToolStripMenuItem
    End Function
End Class

' Flow field.
Friend NotInheritable Class PriceBoxAccessor
    Friend Shared Function InvokeOn(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

' Variable D2 (D2VAR).
Friend NotInheritable Class Reef
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox15
    End Function
End Class

' Bearbeiten menu item.
Friend NotInheritable Class Sage
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.BearbeitenToolStripMenuItem
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ToolStripMenuItem
        Return GetControl(form)
    End Function
End Class

' Caption of the second blade angle.
Friend NotInheritable Class Label16Accessor
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label16
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Label
        Return GetControl(form)
    End Function
End Class

' Second LVRE option (LVRE2x).
Friend NotInheritable Class SecondCheckBoxRef
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Design type list.
Friend NotInheritable Class SelectionAccessor
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox1
    End Function
End Class

' Caption label 30.
Friend NotInheritable Class SelfHolder020
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label30
    End Function
End Class

' Caption label 34.
Friend NotInheritable Class SelfHolder035
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label34
    End Function
End Class

' Standard nozzle (Normduese).
Friend NotInheritable Class SelfHolder063
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox7
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Design option panel.
Friend NotInheritable Class SelfHolder075
    Friend Shared Function GetValue(ByVal form As ItemListForm) As Panel
        Return form.Panel2
    End Function
End Class

' Hide button of the data panel.
Friend NotInheritable Class Sentinel0014
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return form.BtnDatenHide
    End Function
End Class

' In-cell list editor of the report grid.
Friend NotInheritable Class Sentinel0024
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return form.CBox1
    End Function
End Class

' Blade count (SZ).
Friend NotInheritable Class Sentinel0034
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TextBox
        Return form.TxtInput3
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return GetControl(form)
    End Function
End Class

' Motor value M_Lzu.
Friend NotInheritable Class Sentinel0054
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot06
    End Function
End Class

' Motor value M_NM.
Friend NotInheritable Class Sentinel0093
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot01
    End Function
End Class

' Block bearing check box.
Friend NotInheritable Class Sentinel0134
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.ChkBlocklager
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Tool bar.
Friend NotInheritable Class Sentinel016
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ToolStrip
        Return form.ToolBar1
    End Function
End Class

' Caption of the blade variant list.
Friend NotInheritable Class Sentinel0234
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label19
    End Function
End Class

' Motor value M_BMzud.
Friend NotInheritable Class Sentinel031
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot11
    End Function
End Class

' Inlet-box loss coefficient list (Zeta_AK).
Friend NotInheritable Class Sentinel0424
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox13
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Caption label 43.
Friend NotInheritable Class Sentinel0442
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label43
    End Function
End Class

' "D1s given" option.
Friend NotInheritable Class Sentinel052
    Friend Shared Function Apply(ByVal form As ItemListForm) As RadioButton
        Return form.BtnLrd1s
    End Function
End Class

' Caption of the inlet-box loss coefficient list.
Friend NotInheritable Class Sentinel0532
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label24
    End Function
End Class

' Design option panel.
Friend NotInheritable Class Sentinel0543
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Panel
        Return form.Panel2
    End Function
End Class

' Housing materials tab.
Friend NotInheritable Class Sentinel0644
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage4
    End Function
End Class

' Caption label 32.
Friend NotInheritable Class Sentinel0703
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label32
    End Function
End Class

' Design tab.
Friend NotInheritable Class Sentinel072
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage1
    End Function
    Friend Shared Function GetValue(ByVal form As ItemListForm) As TabPage
        Return GetControl(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TabPage
        Return GetControl(form)
    End Function
End Class

' Menu bar.
Friend NotInheritable Class Sentinel077
    Friend Shared Function Invoke(ByVal form As ItemListForm) As MenuStrip
        Return form.MenuStrip1
    End Function
End Class

' Caption label 39.
Friend NotInheritable Class Sentinel0784
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label39
    End Function
End Class

' Fifth step button (pressure reset).
Friend NotInheritable Class Sentinel0832
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP5
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return GetControl(form)
    End Function
End Class

' Unit of the pressure.
Friend NotInheritable Class Sentinel084
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label7
    End Function
End Class

' Motor value M_Lnp.
Friend NotInheritable Class Sentinel0843
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot04
    End Function
End Class

' Motor tab.
Friend NotInheritable Class Sentinel0854
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TabPage
        Return GetControl(form)
    End Function
End Class

' Caption label 41.
Friend NotInheritable Class Sentinel086
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label41
    End Function
End Class

' Step mode of the design point.
Friend NotInheritable Class Sentinel0863
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox13
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Motor value M_i.
Friend NotInheritable Class Sentinel088
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot12
    End Function
End Class

' Caption of the design type list.
Friend NotInheritable Class Sentinel0982
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label10
    End Function
End Class

' Caption label 47.
Friend NotInheritable Class Sentinel1022
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label47
    End Function
End Class

' AKZ3 list.
Friend NotInheritable Class Sentinel1102
    Friend Shared Function Apply(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox16
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return Apply(form)
    End Function
End Class

' Caption label 52.
Friend NotInheritable Class Sentinel1113
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label52
    End Function
End Class

' Liste menu item.
Friend NotInheritable Class Sentinel1114
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ToolStripMenuItem
        Return form.ListeToolStripMenuItem
    End Function
End Class

' Inlet box (Ansaugkasten).
Friend NotInheritable Class Sentinel113
    Friend Shared Function Apply(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox11
    End Function
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return Apply(form)
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return Apply(form)
    End Function
End Class

' Motor value M_As.
Friend NotInheritable Class Sentinel1334
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot02
    End Function
End Class

' Motor value M_Inm.
Friend NotInheritable Class Sentinel1344
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot13
    End Function
End Class

' LVRE list.
Friend NotInheritable Class Sentinel1444
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox6
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Model (Modell).
Friend NotInheritable Class Sentinel1484
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox6
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' Caption label 31.
Friend NotInheritable Class Sentinel1494
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label31
    End Function
End Class

' Motor value M_BMnpd.
Friend NotInheritable Class SentinelHolder009
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot10
    End Function
End Class

' Motor value M_tAzud.
Friend NotInheritable Class SentinelHolder014
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot17
    End Function
End Class

' Data panel.
Friend NotInheritable Class SentinelHolder028
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Panel
        Return form.PanelDaten
    End Function
End Class

' Report grid.
Friend NotInheritable Class SentinelHolder051
    Friend Shared Function Apply(ByVal form As ItemListForm) As DataGridView
        Return form.GridLr
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As DataGridView
        Return Apply(form)
    End Function
    Friend Shared Function Resolve(ByVal form As ItemListForm) As DataGridView
        Return Apply(form)
    End Function
End Class

' First LVRE option (LVRE1x).
Friend NotInheritable Class SentinelHolder058
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.CheckBox1
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return GetControl(form)
    End Function
End Class

' LBA list.
Friend NotInheritable Class SentinelHolder103
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox5
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Caption of the AKZ1 list.
Friend NotInheritable Class SentinelHolder108
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label11
    End Function
End Class

' Caption label 46.
Friend NotInheritable Class SentinelHolder122
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label46
    End Function
End Class

' Second step button (flow reset).
Friend NotInheritable Class SentinelHolder140
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Button
        Return form.BtnNP2
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Button
        Return GetControl(form)
    End Function
End Class

' Tool bar images.
Friend NotInheritable Class SentinelHolder143
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ImageList
        Return form.ImageList1
    End Function
End Class

' Caption of the AKZ2 list.
Friend NotInheritable Class SentinelHolder151
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label12
    End Function
End Class

' Impeller width b2.
Friend NotInheritable Class SingletonHolder001
    Friend Shared Function Execute(ByVal form As ItemListForm) As TextBox
        Return form.TextBoxB2
    End Function
End Class

' Caption label 38.
Friend NotInheritable Class SingletonHolder0282
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label38
    End Function
End Class

' Caption of the flow.
Friend NotInheritable Class SingletonHolder039
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label1
    End Function
End Class

' Motor value M_BMzus.
Friend NotInheritable Class SingletonHolder0732
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TxtMot09
    End Function
End Class

' Inlet-box number list (AK_Nr).
Friend NotInheritable Class SingletonHolder0792
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox12
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Tab control.
Friend NotInheritable Class Talon
    Friend Shared Function GetValue(ByVal form As ItemListForm) As TabControl
        Return form.TabCtl
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TabControl
        Return GetValue(form)
    End Function
End Class

' Inlet temperature given (Temp1).
Friend NotInheritable Class Temp1Ref
    Friend Shared Function Invoke(ByVal form As ItemListForm) As CheckBox
        Return form.TmpBox1
    End Function
End Class

' Caption of the blade count.
Friend NotInheritable Class Label17Accessor
    Friend Shared Function GetControl(ByVal form As ItemListForm) As Label
        Return form.Label17
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As Label
        Return GetControl(form)
    End Function
End Class

' Impeller diameter D2s.
Friend NotInheritable Class TxtLrd2sAccessor
    Friend Shared Function Apply(ByVal form As ItemListForm) As TextBox
        Return form.TxtLrd2s
    End Function
    Friend Shared Function Execute(ByVal form As ItemListForm) As TextBox
        Return Apply(form)
    End Function
End Class

' Flow field.
Friend NotInheritable Class ValueSlot
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

' Sixth tab.
Friend NotInheritable Class Vista
    Friend Shared Function GetControl(ByVal form As ItemListForm) As TabPage
        Return form.TabPage6
    End Function
End Class

' Flow field.
Friend NotInheritable Class VolumeFlowRef
    Friend Shared Function Invoke(ByVal form As ItemListForm) As TextBox
        Return form.TextBox1
    End Function
End Class

' Material group list.
Friend NotInheritable Class Wainscot
    Friend Shared Function GetControl(ByVal form As ItemListForm) As ComboBox
        Return form.ComboBox4
    End Function
    Friend Shared Function Invoke(ByVal form As ItemListForm) As ComboBox
        Return GetControl(form)
    End Function
End Class

' Inlet temperature given (Temp1).
Friend NotInheritable Class Zelkova
    Friend Shared Function GetControl(ByVal form As ItemListForm) As CheckBox
        Return form.TmpBox1
    End Function
End Class

End Namespace
