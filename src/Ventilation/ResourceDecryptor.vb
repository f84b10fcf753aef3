' Turns a stream into a byte array. It skips a short header and reads a flag word whose bitwise
' complement selects a DES decryption step, a Deflate decompression step, both, or neither, then
' runs the selected steps in that order. Decrypted output is written into one shared MemoryStream,
' which then feeds decompression into a second shared MemoryStream, and the last buffer written
' becomes the result. DecryptStream passes _syncRoot to one helper before decoding and to another
' in a Finally block, and DecryptWithFallback retries the decode without that pair if it throws.
Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports System.Security.Cryptography

Namespace Ventilation
    Friend Class ResourceDecryptor
        ' Fields
        Private Shared ReadOnly _syncRoot As Object
        ''' <summary>
        ''' The Integer.MaxValue and Integer.MinValue checks in DecodePayload would size a buffer
        ''' from the stream length instead, but these fixed values equal neither, so the fixed sizes
        ''' are always the ones used.
        ''' </summary>
        Private Shared ReadOnly _decryptCapacity As Integer
        Private Shared ReadOnly _inflateCapacity As Integer
        ''' <summary>
        ''' Reused across calls, with its position reset to 0 before each decode writes to it.
        ''' </summary>
        Private Shared ReadOnly _decryptBuffer As MemoryStream
        Private Shared ReadOnly _inflateBuffer As MemoryStream
        Private Shared ReadOnly _reserved As Byte

        ' Methods
        Shared Sub New()
            _decryptBuffer = Nothing
            _inflateBuffer = Nothing

            _decryptCapacity = 332824
            _inflateCapacity = 1014272
            _decryptBuffer = MemoryStreamFactory.Execute(0)
            _inflateBuffer = MemoryStreamFactory.Execute(0)
            _syncRoot = SingletonHolder1472.Execute()
        End Sub

        ''' <summary>
        ''' Keeps the text before the first comma of the helper's result for the assembly, so "Lib,
        ''' Version=1.0" gives "Lib"; with no comma the whole text is returned.
        ''' </summary>
        Private Shared Function GetAssemblyShortName(ByVal targetAssembly As Assembly) As String

            Dim LStr As String = SentinelHolder041.Invoke(targetAssembly)
            Dim LInt As Integer = KelpSignal.Invoke(LStr, ","c)
            If (LInt >= 0) Then
                LStr = SingletonHolder124.Invoke(LStr, 0, LInt)
            End If

            Return LStr
        End Function

        ''' <summary>
        ''' Returns Nothing when no token marker is found, when the value starts with n or N, or
        ''' when any step throws.
        ''' </summary>
        Private Shared Function GetPublicKeyToken(ByVal targetAssembly As Assembly) As Byte()

            Try
                Dim LStr As String = SentinelHolder041.Invoke(targetAssembly)
                Dim LInt As Integer = InstanceHolder60.Invoke(LStr, "PublicKeyToken=")
                If (LInt < 0) Then
                    LInt = InstanceHolder60.Invoke(LStr, "publickeytoken=")
                End If
                If (LInt < 0) Then
                    Return Nothing
                End If
                ' 15 is the length of "PublicKeyToken=", so LInt now points at the token's first
                ' character.
                LInt += 15
                If ((CharReader.Invoke(LStr, LInt) = "n"c) OrElse (CharReader.Invoke(LStr, LInt) = "N"c)) Then
                    Return Nothing
                End If
                ' The 16 characters are parsed as one hex number, turned into bytes and reordered
                ' by a helper before being returned.
                Dim LPbk As String = SingletonHolder124.Invoke(LStr, LInt, 16)
                Dim LLng As Long = HexParser.Execute(LPbk, System.Globalization.NumberStyles.HexNumber)
                Dim LBty As Byte() = SelfHolder023.Execute(LLng)
                ByteOrderHelper.Execute(LBty)
                Return LBty
            Catch
            End Try

            Return Nothing
        End Function

        ''' <summary>
        ''' The Finally block runs the second helper even when decoding throws.
        ''' </summary>
        Friend Shared Function DecryptStream(ByVal input As Stream) As Byte()

            Dim LMLo As Object
            LMLo = _syncRoot
            Hazel.Execute(LMLo)
            Try
                Return DecodePayload(97L, input)
            Finally
                InstanceHolder1042.Execute(LMLo)
            End Try
        End Function

        ''' <summary>
        ''' The offset argument is not used, and 97 is passed to DecodePayload instead.
        ''' </summary>
        Friend Shared Function DecryptWithFallback(ByVal offset As Long, ByVal input As Stream) As Byte()

            Try
                Return DecryptStream(input)
            Catch
                Return DecodePayload(97L, input)
            End Try
        End Function

        ''' <summary>
        ''' The offset parameter is not read. The payload is cast with TryCast, so a value that is
        ''' not a Stream becomes Nothing.
        ''' </summary>
        Friend Shared Function DecodePayload(ByVal offset As Long, ByVal payload As Object) As Byte()

            Dim LStm As Stream = TryCast(payload, Stream)
            Dim LIst As Stream = LStm
            Dim LMst As MemoryStream = Nothing
            Dim LInt As Integer
            ' Three header values are read and discarded before the flag word.
            For LInt = 1 To 3
                Dim skipped As Integer = InstanceHolder62.Invoke(LStm)
            Next
            ' The fourth value is cut to 16 bits and complemented, so a stored &HFFF5 becomes
            ' &H000A, which sets both bit 2 (DES) and bit 8 (Deflate).
            Dim LUsh As UShort = CUShort(InstanceHolder62.Invoke(LStm) And &HFFFF)
            LUsh = Not LUsh
            If ((LUsh And 2) <> 0) Then
                Dim LDCS As DESCryptoServiceProvider = HandleSlot085.Execute()
                ' The first 8 bytes after the flags go to the provider through one helper, and the
                ' next 8 are used as the key.
                Dim LBfr As Byte() = New Byte(7) {}
                SingletonHolder027.Invoke(LStm, LBfr, 0, 8)
                SentinelHolder142.Invoke(LDCS, LBfr)
                Dim LKey As Byte() = New Byte(7) {}
                Dim keyRead As Integer = SingletonHolder027.Invoke(LStm, LKey, 0, 8)
                ' An all-zero stored key is replaced by the public key token of the assembly
                ' returned by the helper.
                Dim LFnd As Boolean = True
                For Each LByt As Byte In LKey
                    If (LByt <> 0) Then
                        LFnd = False
                        Exit For
                    End If
                Next
                If LFnd Then
                    LKey = GetPublicKeyToken(InstanceHolder0802.Execute())
                End If
                Sentinel129.Invoke(LDCS, LKey)
                If (_decryptBuffer Is Nothing) Then
                    If (_decryptCapacity = Integer.MaxValue) Then
                        HandleSlot027.Invoke(_decryptBuffer, CInt(StreamLengthReader.Invoke(LStm)))
                    Else
                        HandleSlot027.Invoke(_decryptBuffer, _decryptCapacity)
                    End If
                End If
                InstanceHolder0232.Invoke(_decryptBuffer, 0L)
                Dim LTrm As ICryptoTransform = DecryptorFactory.Invoke(LDCS)
                Dim LRdN As Integer = InstanceHolder1110.Invoke(LTrm)
                Dim outputSize As Integer = BlockSizeReader.Invoke(LTrm)
                Dim LInB As Byte() = New Byte(BlockSizeReader.Invoke(LTrm) - 1) {}
                Dim LInc As Byte() = New Byte(InstanceHolder1110.Invoke(LTrm) - 1) {}
                Dim LPos As Integer = CInt(SingletonHolder032.Invoke(LStm))
                Dim LOBc As Integer
                ' Whole chunks are transformed only while more bytes remain beyond them, so the
                ' last chunk, even a full one, goes to the final-block call. With a length of 40,
                ' a start position of 20 and a chunk size of 8, chunks are read at 20 and 28, and
                ' the final 4 bytes follow.
                Do While ((LPos + LRdN) < StreamLengthReader.Invoke(LStm))
                    SingletonHolder027.Invoke(LStm, LInc, 0, LRdN)
                    LOBc = SingletonHolder030.Invoke(LTrm, LInc, 0, LRdN, LInB, 0)
                    BufferWriter.Invoke(_decryptBuffer, LInB, 0, LOBc)
                    LPos += LRdN
                Loop
                SingletonHolder027.Invoke(LStm, LInc, 0, CInt(StreamLengthReader.Invoke(LStm) - LPos))
                Dim LInd As Byte() = Ember2.Invoke(LTrm, LInc, 0, CInt(StreamLengthReader.Invoke(LStm) - LPos))
                BufferWriter.Invoke(_decryptBuffer, LInd, 0, LInd.Length)
                ' The decrypted buffer is rewound so it can feed decompression and also serve as
                ' the result.
                LIst = _decryptBuffer
                InstanceHolder0232.Invoke(LIst, 0L)
                LMst = _decryptBuffer
            End If
            ' When DES did not run, LIst is still the input stream, and inflation starts from its
            ' current position.
            If ((LUsh And 8) <> 0) Then
                If (_inflateBuffer Is Nothing) Then
                    If (_inflateCapacity = Integer.MinValue) Then
                        HandleSlot027.Invoke(_inflateBuffer, CInt(StreamLengthReader.Invoke(LIst)) * 2)
                    Else
                        HandleSlot027.Invoke(_inflateBuffer, _inflateCapacity)
                    End If
                End If
                InstanceHolder0232.Invoke(_inflateBuffer, 0L)
                Dim LDSt As DeflateStream = Sentinel1374.Execute(LIst, CompressionMode.Decompress)
                ' Reading stops after the first read that returns fewer than 1000 bytes.
                Dim LNBy As Integer = 1000
                Dim LBfC As Byte() = New Byte(LNBy - 1) {}
                Dim LNDe As Integer
                Do
                    LNDe = SingletonHolder027.Invoke(LDSt, LBfC, 0, LNBy)
                    If (LNDe > 0) Then
                        BufferWriter.Invoke(_inflateBuffer, LBfC, 0, LNDe)
                    End If
                Loop While (LNDe >= LNBy)
                LMst = _inflateBuffer
            End If
            ' When neither flag is set, the remaining input bytes from the current position are
            ' read and returned as they are.
            If (LMst IsNot Nothing) Then
                Return Sentinel007.Invoke(LMst)
            End If
            Dim LRest As Byte() = New Byte(CInt(StreamLengthReader.Invoke(LStm) - SingletonHolder032.Invoke(LStm)) - 1) {}
            SingletonHolder027.Invoke(LStm, LRest, 0, LRest.Length)
            Return LRest

        End Function
    End Class
End Namespace
