' Fills the material-name fields of a fan's impeller, housing, inlet box and console from one name
' built out of the group-filtered material list, blanks names that do not apply, and separately
' pushes the comparison fan's air-data values into the item list form. ApplyMaterialDefaults
' depends on AppState: it filters AppState's material list first, then reads both the filtered
' list and AppState.CompareFan. It finishes by calling ClearZeroMassMaterials, so mass-based
' blanking wins over any name set earlier. WriteAirDataParameters reads only AppState.CompareFan
' and does not touch the fan used by the other two methods.
Namespace Ventilation
    Partial Module ConsoleMaterials

        ''' <summary>
        ''' The fan is passed ByRef and its nested parts are changed in place. Each slot receives
        ''' materialName only when the SingletonHolder0102 result for that slot and an empty string
        ''' equals the paired value from PayloadReader; otherwise the slot keeps its current text.
        ''' </summary>
        Sub ApplyMaterialDefaults(ByRef fan As RVent2.obj_Ventilator)
            Dim materialName As String
            ' This has to run before the indexing on the next line, because both indices read from
            ' PayloadReader are applied to the list as filtered by this fan's material group, so
            ' they must lie within that filtered list.
            Call AppState.FilterMaterialsByGroup(fan.Vorgabe.Ausführung.MaterialGruppe)
            ' Built once from the WstNr of one filtered entry, a resource text and the Bez of
            ' another entry; the same string is reused for every slot below, so all slots that get
            ' filled end up with identical text.
            materialName = HandleSlot012.Execute(AppState.FilteredMaterials(PayloadReader.ReadInt32(65056)).WstNr, TextResources.GetResource(1224), AppState.FilteredMaterials(PayloadReader.ReadInt32(65060)).Bez)
            With fan.Laufrad.Gewicht
                If SingletonHolder0102.Execute(.Mat_T, "", PayloadReader.ReadInt32(65064) <> 0) = PayloadReader.ReadInt32(65068) Then .Mat_T = materialName
                If SingletonHolder0102.Execute(.Mat_Tv, "", PayloadReader.ReadInt32(65072) <> 0) = PayloadReader.ReadInt32(65076) Then .Mat_Tv = materialName
                ' The Mat_K decision reads dK from AppState.CompareFan, not from fan, so its
                ' outcome depends on what CompareFan holds when this runs; when the comparison
                ' matches, the slot is blanked instead of filled.
                If DecimalComparer.Execute(AppState.CompareFan.Laufrad.Masse.dK, 0D) = PayloadReader.ReadInt32(65080) Then
                    .Mat_K = ""
                Else
                    If SingletonHolder0102.Execute(.Mat_K, "", PayloadReader.ReadInt32(65084) <> 0) = PayloadReader.ReadInt32(65088) Then .Mat_K = materialName
                End If
                ' As with Mat_K, the Mat_DR decision reads s_Dr from AppState.CompareFan rather
                ' than from fan, and a match blanks the slot.
                If DecimalComparer.Execute(AppState.CompareFan.Laufrad.Masse.s_Dr, 0D) = PayloadReader.ReadInt32(65092) Then
                    .Mat_DR = ""
                Else
                    If SingletonHolder0102.Execute(.Mat_DR, "", PayloadReader.ReadInt32(65096) <> 0) = PayloadReader.ReadInt32(65100) Then .Mat_DR = materialName
                End If
                If SingletonHolder0102.Execute(.Mat_D, "", PayloadReader.ReadInt32(65104) <> 0) = PayloadReader.ReadInt32(65108) Then .Mat_D = materialName
                If SingletonHolder0102.Execute(.Mat_Dü, "", PayloadReader.ReadInt32(65112) <> 0) = PayloadReader.ReadInt32(65116) Then .Mat_Dü = materialName
                If SingletonHolder0102.Execute(.Mat_S, "", PayloadReader.ReadInt32(65120) <> 0) = PayloadReader.ReadInt32(65124) Then .Mat_S = materialName
                If SingletonHolder0102.Execute(.Mat_SRi, "", PayloadReader.ReadInt32(65128) <> 0) = PayloadReader.ReadInt32(65132) Then .Mat_SRi = materialName
                If SingletonHolder0102.Execute(.Mat_SRa, "", PayloadReader.ReadInt32(65136) <> 0) = PayloadReader.ReadInt32(65140) Then .Mat_SRa = materialName
                ' Mat_V is blanked when any of three checks on the fan's VL setting matches,
                ' against two resource texts and the empty string. Or is used rather than OrElse,
                ' so all three checks run on every call.
                If SingletonHolder0102.Execute(fan.Vorgabe.Ausführung.VL, TextResources.GetResource(3343), PayloadReader.ReadInt32(65144) <> 0) = PayloadReader.ReadInt32(65148) Or SingletonHolder0102.Execute(fan.Vorgabe.Ausführung.VL, "", PayloadReader.ReadInt32(65152) <> 0) = PayloadReader.ReadInt32(65156) Or SingletonHolder0102.Execute(fan.Vorgabe.Ausführung.VL, TextResources.GetResource(22251), PayloadReader.ReadInt32(65160) <> 0) = PayloadReader.ReadInt32(65164) Then
                    .Mat_V = ""
                Else
                    ' Reached only when none of the three VL checks matched; the usual fill rule
                    ' then applies.
                    If SingletonHolder0102.Execute(.Mat_V, "", PayloadReader.ReadInt32(65168) <> 0) = PayloadReader.ReadInt32(65172) Then .Mat_V = materialName
                End If
            End With

            ' Every housing slot follows the same fill rule; of these, only Mat_Gehiso is later
            ' subject to blanking by mass.
            With fan.Gehäuse.Gewicht
                If SingletonHolder0102.Execute(.Mat_Gehiso, "", PayloadReader.ReadInt32(65176) <> 0) = PayloadReader.ReadInt32(65180) Then .Mat_Gehiso = materialName
                If SingletonHolder0102.Execute(.Mat_GV, "", PayloadReader.ReadInt32(65184) <> 0) = PayloadReader.ReadInt32(65188) Then .Mat_GV = materialName
                If SingletonHolder0102.Execute(.Mat_GR, "", PayloadReader.ReadInt32(65192) <> 0) = PayloadReader.ReadInt32(65196) Then .Mat_GR = materialName
                If SingletonHolder0102.Execute(.Mat_GS, "", PayloadReader.ReadInt32(65200) <> 0) = PayloadReader.ReadInt32(65204) Then .Mat_GS = materialName
                If SingletonHolder0102.Execute(.Mat_GD, "", PayloadReader.ReadInt32(65208) <> 0) = PayloadReader.ReadInt32(65212) Then .Mat_GD = materialName
                If SingletonHolder0102.Execute(.Mat_AZ, "", PayloadReader.ReadInt32(65216) <> 0) = PayloadReader.ReadInt32(65220) Then .Mat_AZ = materialName
                If SingletonHolder0102.Execute(.Mat_Gvst, "", PayloadReader.ReadInt32(65224) <> 0) = PayloadReader.ReadInt32(65228) Then .Mat_Gvst = materialName
                If SingletonHolder0102.Execute(.Mat_GTfl, "", PayloadReader.ReadInt32(65232) <> 0) = PayloadReader.ReadInt32(65236) Then .Mat_GTfl = materialName
            End With

            With fan.Ansaugkasten.Masse
                ' The inlet box name is filled only when the fan's Ansaugkasten flag is set;
                ' without an inlet box the name is always emptied, whatever it held.
                If fan.Vorgabe.Ausführung.Ansaugkasten Then
                    If SingletonHolder0102.Execute(.Mat, "", PayloadReader.ReadInt32(65240) <> 0) = PayloadReader.ReadInt32(65244) Then .Mat = materialName
                Else
                    .Mat = ""
                End If
            End With

            With fan.Konsole.Gewicht
                If SingletonHolder0102.Execute(.Mat_Kon, "", PayloadReader.ReadInt32(65248) <> 0) = PayloadReader.ReadInt32(65252) Then .Mat_Kon = materialName
            End With

            ' Runs last so that a mass check can blank a name that was just filled, for example
            ' Mat_Dü may be set above and then emptied there.
            ClearZeroMassMaterials(fan)
        End Sub

        ''' <summary>
        ''' Blanks a material name on fan when DecimalComparer, comparing that slot's mass with
        ''' zero, returns the PayloadReader value paired with the slot. These checks read fan's own
        ''' masses, unlike the CompareFan checks above. They cover six impeller slots and the
        ''' housing Gehiso slot; Mat_T, Mat_K, Mat_S, Mat_V and the other housing, inlet box and
        ''' console names are left as they are.
        ''' </summary>
        Sub ClearZeroMassMaterials(ByRef fan As RVent2.obj_Ventilator)
            With fan.Laufrad
                If DecimalComparer.Execute(.Gewicht.m_Dü, 0D) = PayloadReader.ReadInt32(65256) Then .Gewicht.Mat_Dü = ""
                If DecimalComparer.Execute(.Gewicht.m_N, 0D) = PayloadReader.ReadInt32(65260) Then
                End If
                If DecimalComparer.Execute(.Gewicht.m_Tv, 0D) = PayloadReader.ReadInt32(65264) Then .Gewicht.Mat_Tv = ""
                If DecimalComparer.Execute(.Gewicht.m_SRa, 0D) = PayloadReader.ReadInt32(65268) Then .Gewicht.Mat_SRa = ""
                If DecimalComparer.Execute(.Gewicht.m_SRi, 0D) = PayloadReader.ReadInt32(65272) Then .Gewicht.Mat_SRi = ""
                If DecimalComparer.Execute(.Gewicht.m_D, 0D) = PayloadReader.ReadInt32(65276) Then .Gewicht.Mat_D = ""
                If DecimalComparer.Execute(.Gewicht.m_DR, 0D) = PayloadReader.ReadInt32(65280) Then .Gewicht.Mat_DR = ""
            End With

            With fan.Gehäuse
                If DecimalComparer.Execute(.Gewicht.m_Gehiso, 0D) = PayloadReader.ReadInt32(65284) Then .Gewicht.Mat_Gehiso = ""
            End With

        End Sub

        ''' <summary>
        ''' Copies the air-data results of AppState.CompareFan onto ItemListForm. Each line gets a
        ''' target from the form through its own helper and hands HandleSlot139 the value converted
        ''' by ObjectConverter with a resource text. Accessing My.Forms.ItemListForm uses the form's
        ''' default instance and creates it if it does not exist yet.
        ''' </summary>
        Sub WriteAirDataParameters()
            With AppState.CompareFan.LufttechnischeDaten
                Call HandleSlot139.Invoke(Sentinel0093.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_NM, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(Sentinel1334.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_As, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(ParamAd.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_Ad, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(Sentinel0843.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_Lnp, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(ParamLMnp.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_LMnp, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(Sentinel0054.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_Lzu, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(ParamLMzu.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_LMzu, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(BasaltVault.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_BMnps, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(SingletonHolder0732.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_BMzus, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(SentinelHolder009.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_BMnpd, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(Sentinel031.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_BMzud, TextResources.GetResource(28618)))
                ' M_i is converted with resource 28627 instead of the 28618 shared by most values,
                ' so its text differs from its neighbours.
                Call HandleSlot139.Invoke(Sentinel088.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_i, TextResources.GetResource(28627)))
                Call HandleSlot139.Invoke(Sentinel1344.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_Inm, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(IrisTide.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_tAnps, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(ParamTAzus.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_tAzus, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(DriftVault.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_tAnpd, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(SentinelHolder014.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_tAzud, TextResources.GetResource(28618)))
                Call HandleSlot139.Invoke(Ivory.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_tAth, TextResources.GetResource(28618)))
                ' M_cA uses its own resource 28638 for conversion.
                Call HandleSlot139.Invoke(ParamCA.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(.M_cA, TextResources.GetResource(28638)))
                ' M_PA is the only value changed before display: DecimalArithmetic first combines
                ' it with a PayloadReader value, and the result is then converted like the others.
                Call HandleSlot139.Invoke(InstanceHolder47.Invoke(My.Forms.ItemListForm), ObjectConverter.Execute(DecimalArithmetic.Execute(.M_PA, PayloadReader.ReadInt32(65288)), TextResources.GetResource(28618)))
            End With

        End Sub
    End Module
End Namespace
