' Sets up the form on load for one entry of MainForm2's CadListItems, but only when that entry's
' Zubloaded flag matches an expected value. It writes size values derived from
' AppState.ActiveFan.Vorgabe into the entry. It then sizes the FlintRelay and SegmentArea controls
' from the cell dimensions and builds a pair of picture boxes for each loop index. It wires the
' text boxes to ApplyTextEdit and finally calls LoadImages. _cellWidth and _cellHeight must be set
' before any layout step, because every size and position below is computed from them.
Namespace Ventilation
Partial Friend Class MainForm5
    Inherits Form

    ''' <summary>
    ''' Width of one segment cell. Grid sizes and picture positions are multiples of it, and it is
    ''' assigned in HandleLoad before first use.
    ''' </summary>
    Dim _cellWidth As Integer
    Dim _cellHeight As Integer

    ''' <summary>
    ''' Runs ApplyCapture first, then does all layout inside the With block, so nothing below runs
    ''' for an entry whose flag does not match.
    ''' </summary>
    Private Sub HandleLoad(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ApplyCapture()
        ' Every dotted member until the matching End With refers to this list entry, including
        ' .Z_Prop in the Zone.Invoke call after the inner With closes.
        With My.Forms.MainForm2.CadListItems(PayloadReader.ReadInt32(62940))
            If .Zubloaded = PayloadReader.ReadInt32(62944) Then
                .Zubloaded = PayloadReader.ReadInt32(62948)
                .Zubehor_Fehler = PayloadReader.ReadInt32(62952)
                ' CInt rounds the product to the nearest integer, with halves going to the even
                ' neighbour.
                .GrosseDN1 = CInt(AppState.ActiveFan.Vorgabe.AO * PayloadReader.ReadInt32(62956))
                ' Decimal.Compare returns a negative, zero or positive result, and comparing it to
                ' the read value chooses between taking both B and H from DOB/DOH or taking only
                ' DN2 from DOH.
                If Decimal.Compare(AppState.ActiveFan.Vorgabe.DOB, Decimal.Zero) > PayloadReader.ReadInt32(62960) Then
                    .GrosseB = CInt(AppState.ActiveFan.Vorgabe.DOB * PayloadReader.ReadInt32(62964))
                    .GrosseH = CInt(AppState.ActiveFan.Vorgabe.DOH * PayloadReader.ReadInt32(62968))
                    .GrosseDN2 = PayloadReader.ReadInt32(62972)
                Else
                    .GrosseB = PayloadReader.ReadInt32(62976)
                    .GrosseH = PayloadReader.ReadInt32(62980)
                    .GrosseDN2 = CInt(AppState.ActiveFan.Vorgabe.DOH * PayloadReader.ReadInt32(62984))
                End If
                'Platzbedarf für senkrechte Drosselklappe
                _cellWidth = PayloadReader.ReadInt32(62988)
                _cellHeight = PayloadReader.ReadInt32(62992)
                Dim rxfaktor As Integer = PayloadReader.ReadInt32(62996)                     'maximaler Segmentfaktor in x-Richtung
                Dim ryfaktor As Integer = PayloadReader.ReadInt32(63000)                     'maximaler Segmentfaktor in y-Richtung
                'SourceGrid für dyn. Segmente setzen
                Me.FlintRelay.Width = rxfaktor * _cellWidth + PayloadReader.ReadInt32(63004) + PayloadReader.ReadInt32(63008)
                Me.FlintRelay.Height = ryfaktor * _cellHeight + PayloadReader.ReadInt32(63012)
                Me.FlintRelay.Top = PayloadReader.ReadInt32(63016)
                Me.FlintRelay.Left = PayloadReader.ReadInt32(63020)
                Me.SegmentArea.Width = rxfaktor * _cellWidth
                Me.SegmentArea.Height = ryfaktor * _cellHeight
                Me.SegmentArea.Top = Me.FlintRelay.Top + PayloadReader.ReadInt32(63024)
                ' Right-aligns SegmentArea inside FlintRelay less an inset; for example, Left 10,
                ' width 200, area 120 and inset 5 give 85.
                Me.SegmentArea.Left = Me.FlintRelay.Left + Me.FlintRelay.Width - Me.SegmentArea.Width - PayloadReader.ReadInt32(63028)
                Me.Sentinel1162.Visible = CBool(PayloadReader.ReadInt32(63032))
                Me.Sentinel1162.Width = _cellWidth
                Me.Sentinel1162.Height = _cellHeight
                Me.InstanceHolder1133.Visible = CBool(PayloadReader.ReadInt32(63036))
                Me.InstanceHolder1133.Width = _cellWidth
                Me.InstanceHolder1133.Height = _cellHeight
                ' Do...Loop While tests at the bottom, so the body runs once even if this start
                ' value already exceeds the end bound.
                Dim i As Integer = PayloadReader.ReadInt32(63040)
                Do
                    'Drosselklappen senkrecht
                    Dim pbxx As PictureBox = New PictureBox()
                    Dim pbxy As PictureBox
                    With pbxx
                        .Name = TextResources.GetResource(28335) & Trim(CStr(i))
                        .Tag = i                                      'Für Hotspotereiniss, Nummer der Drosselklappe
                        .Image = Me.Sentinel1162.Image                                           'Bild 
                        .Cursor = Cursors.Hand
                        AddHandler .Click, AddressOf OnPictureClick
                        AddHandler .MouseDown, AddressOf PictureBoxMouseDown
                        ' The comparison sorts indices into two rows, each with its own row offset
                        ' and column base; for example, with cell width 40, i = 5 and base 3 gives
                        ' Left = SegmentArea.Left + 80.
                        If If(i > PayloadReader.ReadInt32(63044), 1, 0) = PayloadReader.ReadInt32(63048) Then
                            .Top = Me.SegmentArea.Top + PayloadReader.ReadInt32(63052) * _cellHeight
                            .Left = Me.SegmentArea.Left + (i - PayloadReader.ReadInt32(63056)) * _cellWidth

                        Else
                            .Top = Me.SegmentArea.Top + PayloadReader.ReadInt32(63060) * _cellHeight
                            .Left = Me.SegmentArea.Left + (i - PayloadReader.ReadInt32(63064)) * _cellWidth

                        End If

                        .Width = Me.Sentinel1162.Width
                        .Height = Me.Sentinel1162.Height
                        .Parent = Me
                        .Visible = CBool(PayloadReader.ReadInt32(63068))
                        .Invalidate()
                    End With
                    Zone.Invoke(.Z_Prop, PayloadReader.ReadInt32(63072), i, TextResources.GetResource(561))
                    'Drosselklappen waagerecht
                    pbxy = New PictureBox()
                    With pbxy
                        .Name = TextResources.GetResource(28348) & Trim(CStr(i))  'Für Rechen und Check
                        .SizeMode = Me.InstanceHolder1182.SizeMode
                        .Image = Me.InstanceHolder1182.Image
                        .Tag = i
                        .Cursor = Cursors.Hand
                        .Width = Me.InstanceHolder1182.Width
                        .Height = Me.InstanceHolder1182.Height
                        ' Placed relative to the matching pbxx; .Width here is pbxy's own width,
                        ' so it must be assigned first, and CInt rounds the fractional offsets.
                        .Top = CInt(pbxx.Top + PayloadReader.ReadDouble(63076) * pbxx.Height)
                        .Left = CInt(pbxx.Left - .Width / PayloadReader.ReadDouble(63084))
                        .Parent = Me
                        .Visible = CBool(PayloadReader.ReadInt32(63092))
                        'Zeichnen 
                        .Invalidate()
                        ' Visible is set again after drawing, and this second value is the one
                        ' that stays.
                        .Visible = CBool(PayloadReader.ReadInt32(63096))

                    End With
                    ' The step and end bound are read on every pass, so the pairs created depend
                    ' on both.
                    i += PayloadReader.ReadInt32(63100)
                Loop While i <= PayloadReader.ReadInt32(63104)
                ' All eleven text boxes share ApplyTextEdit, and these handlers are attached only
                ' inside the flag branch.
                AddHandler Me.SingletonHolder0832.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.HandleSlot143.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.InputField3.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.InputField4.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.InstanceHolder1382.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.SelfHolder105.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.Sentinel1302.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.Sentinel0432.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.InstanceHolder071.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.HandleSlot093.TextChanged, AddressOf ApplyTextEdit
                AddHandler Me.Sentinel1003.TextChanged, AddressOf ApplyTextEdit

                ' Called after all pictures exist and the handlers are wired.
                Call LoadImages()

            End If
        End With

    End Sub
End Class
End Namespace
