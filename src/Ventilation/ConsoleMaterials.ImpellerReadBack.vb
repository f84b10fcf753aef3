' Reads a table of material rows from ItemListForm and copies each row's material name and
' dimensions onto AppState.CompareFan. The array size, loop bounds, cell positions, case values
' and scale factors all come from PayloadReader at the point of use. Each pass fills three string
' slots from one grid row and rescales or reformats some of them depending on the current index.
' Select Case then routes those slots into the matching Laufrad part fields, or into Welle for one
' index.
Namespace Ventilation
Partial Module ConsoleMaterials
    Public Sub LoadMaterials()
        Dim values As String()
        ' ReDim takes an upper bound, so a payload count of n gives slots 0 through n-1.
        ReDim values(PayloadReader.ReadInt32(70216) - 1)
        Dim index As Integer
        ' Do...Loop While tests only at the bottom, so the body runs once even if this start value
        ' is already above the limit.
        index = PayloadReader.ReadInt32(70220)
        Do
            ' Each cell walks the same Resolve chain from ItemListForm; the row is index minus a
            ' payload offset, and the column comes from the payload. The result is stored as text.
            values(PayloadReader.ReadInt32(70224)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), index - PayloadReader.ReadInt32(70228))), PayloadReader.ReadInt32(70232))))
            values(PayloadReader.ReadInt32(70236)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), index - PayloadReader.ReadInt32(70240))), PayloadReader.ReadInt32(70244))))
            values(PayloadReader.ReadInt32(70248)) = StringConvert.Convert(InstanceHolder100.Resolve(Sentinel098.Resolve(SingletonHolder1092.Resolve(HandleSlot048.Resolve(Sentinel0812.Resolve(SentinelHolder051.Resolve(My.Forms.ItemListForm)), index - PayloadReader.ReadInt32(70252))), PayloadReader.ReadInt32(70256))))
            ' This threshold decides whether the row's values are divided by a factor or only
            ' reformatted.
            If index > PayloadReader.ReadInt32(70260) Then
                ' Parses a stored slot as Single, divides it by a payload Single and writes the
                ' formatted result back. This happens before the Select Case below reads the
                ' slots.
                values(PayloadReader.ReadInt32(70264)) = FloatFormatter.Convert(AppState.ToSingle(values(PayloadReader.ReadInt32(70268))) / PayloadReader.ReadSingle(70272))
                values(PayloadReader.ReadInt32(70276)) = FloatFormatter.Convert(AppState.ToSingle(values(PayloadReader.ReadInt32(70280))) / PayloadReader.ReadSingle(70284))
            Else
                ' At or below the threshold, only one slot is reparsed and reformatted, with no
                ' division.
                values(PayloadReader.ReadInt32(70288)) = FloatFormatter.Convert(AppState.ToSingle(values(PayloadReader.ReadInt32(70292))))
            End If
            With AppState.CompareFan.Laufrad.Gewicht
                ' Case values are read from the payload and tried in order, so the first match
                ' wins. An index that matches no case leaves CompareFan unchanged, but its cells
                ' are still read.
                Select Case index
                    ' A matching index is consumed here with no assignment, so later cases with
                    ' the same value never run.
                    Case PayloadReader.ReadInt32(70296)

                    Case PayloadReader.ReadInt32(70300)
                        .Mat_N = values(PayloadReader.ReadInt32(70304))
                    Case PayloadReader.ReadInt32(70308)

                        .Mat_T = values(PayloadReader.ReadInt32(70312))
                        ' The material name goes to Gewicht through the With block, while the
                        ' dimension goes to Masse, which is written by its full path.
                        AppState.CompareFan.Laufrad.Masse.s_T = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70316)))
                    Case PayloadReader.ReadInt32(70320)

                        .Mat_Tv = values(PayloadReader.ReadInt32(70324))
                        AppState.CompareFan.Laufrad.Masse.TS_D2TV = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70328)))
                        AppState.CompareFan.Laufrad.Masse.s_TV = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70332)))
                    Case PayloadReader.ReadInt32(70336)
                        .Mat_K = values(PayloadReader.ReadInt32(70340))
                        AppState.CompareFan.Laufrad.Masse.lK = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70344)))
                        AppState.CompareFan.Laufrad.Masse.s_K = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70348)))
                    Case PayloadReader.ReadInt32(70352)

                        .Mat_D = values(PayloadReader.ReadInt32(70356))
                        AppState.CompareFan.Laufrad.Masse.s_D = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70360)))
                    Case PayloadReader.ReadInt32(70364)
                        .Mat_DR = values(PayloadReader.ReadInt32(70368))
                        AppState.CompareFan.Laufrad.Masse.bDr = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70372)))
                        AppState.CompareFan.Laufrad.Masse.s_Dr = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70376)))
                    Case PayloadReader.ReadInt32(70380)

                        .Mat_Dü = values(PayloadReader.ReadInt32(70384))
                        AppState.CompareFan.Laufrad.Masse.s_Dü = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70388)))
                    Case PayloadReader.ReadInt32(70392)

                        .Mat_S = values(PayloadReader.ReadInt32(70396))
                        AppState.CompareFan.Laufrad.Masse.s_sch = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70400)))
                    Case PayloadReader.ReadInt32(70404)

                        .Mat_SRi = values(PayloadReader.ReadInt32(70408))
                        AppState.CompareFan.Laufrad.Masse.Sr1h = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70412)))
                        AppState.CompareFan.Laufrad.Masse.Sr1s = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70416)))
                    Case PayloadReader.ReadInt32(70420)
                        .Mat_SRa = values(PayloadReader.ReadInt32(70424))
                        AppState.CompareFan.Laufrad.Masse.Sr2h = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70428)))
                        AppState.CompareFan.Laufrad.Masse.Sr2s = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70432)))
                    Case PayloadReader.ReadInt32(70436)

                        .Mat_V = values(PayloadReader.ReadInt32(70440))
                        AppState.CompareFan.Laufrad.Masse.s_schV = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70444)))
                    Case PayloadReader.ReadInt32(70448)

                        ' This case fills Welle instead of the Laufrad fields.
                        AppState.CompareFan.Welle.Mat = values(PayloadReader.ReadInt32(70452))
                        AppState.CompareFan.Welle.L = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70456)))
                        AppState.CompareFan.Welle.D = SelfHolder113.Convert(values(PayloadReader.ReadInt32(70460)))
                End Select

            End With
            ' The step is read again on every pass, and the limit is checked against the stepped
            ' index.
            index = index + PayloadReader.ReadInt32(70464)
        Loop While index <= PayloadReader.ReadInt32(70468)

    End Sub

End Module
End Namespace
