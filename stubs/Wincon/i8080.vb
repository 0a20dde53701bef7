' Part of the stand-in for the controller's module driver (see Wcon.vb): the 8080
' counter/frequency module. Channels 0-7 are A0, B0, A1, B1, A2, B2, A3, B3; up/down counter n
' (0-3) counts channel 2n up and channel 2n+1 down.
Partial Public Class Wcon
    Public Class i8080
        ''' <summary>What every call returns for a slot that holds no 8080.</summary>
        Private Const NoModule As Integer = -1
        ''' <summary>What ReadCntUpDown returns for a counter number above 3.</summary>
        Private Const NoCounter As Integer = -2

        Private Class Card
            Public Modes(7) As Short
            Public Totals(7) As Long
            Public Fractions(7) As Double
            ''' <summary>Bit n: channel n's input level, the low bit of its total at the last AutoScan.</summary>
            Public Levels As Short
            Public FreqConfig(5) As Short
            Public SinceScan As Stopwatch = Stopwatch.StartNew()
        End Class

        Private Shared ReadOnly cards As New Dictionary(Of Integer, Card)

        ''' <summary>The slot's card, made on first use, or Nothing where the slot holds no 8080.</summary>
        Private Shared Function Find(ByVal slot As Integer) As Card
            If ModuleIn(slot) <> 8080 Then Return Nothing
            If Not cards.ContainsKey(slot) Then cards(slot) = New Card()
            Return cards(slot)
        End Function

        Public Shared Function InitDriver(ByVal slot As Integer) As Integer
            Return If(Find(slot) Is Nothing, NoModule, 0)
        End Function

        ''' <summary>
        ''' Adds to every card's totals the pulses that arrived since its previous AutoScan: the
        ''' input Hz of WINCON_I8080_INPUT times the time elapsed, fractions carried.
        ''' </summary>
        Public Shared Function AutoScan() As Integer
            Dim hz() As Double = Numbers("WINCON_I8080_INPUT", 8)
            For Each c As Card In cards.Values
                Dim seconds As Double = c.SinceScan.Elapsed.TotalSeconds
                c.SinceScan.Restart()
                c.Levels = 0
                For ch As Integer = 0 To 7
                    c.Fractions(ch) += hz(ch) * seconds
                    Dim whole As Double = Math.Floor(c.Fractions(ch))
                    c.Fractions(ch) -= whole
                    c.Totals(ch) += CLng(whole)
                    c.Levels = c.Levels Or CShort((c.Totals(ch) And 1) << ch)
                Next
            Next
            Return 0
        End Function

        ''' <summary>Channel ch's pulse total, and how often its 32-bit count wrapped.</summary>
        Public Shared Function ReadCntUp(ByVal slot As Integer, ByVal ch As Integer, ByRef count As UInteger, ByRef overflow As UShort) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            count = CUInt(c.Totals(ch) And &HFFFFFFFFL)
            overflow = CUShort((c.Totals(ch) >> 32) And &HFFFFL)
            Return 0
        End Function

        ''' <summary>
        ''' Up/down counter n: pulses on channel 2n minus pulses on channel 2n+1, as a 32-bit two's
        ''' complement value, and how often it wrapped.
        ''' </summary>
        Public Shared Function ReadCntUpDown(ByVal slot As Integer, ByVal n As Integer, ByRef count As UInteger, ByRef overflow As UShort) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            If n < 0 OrElse n > 3 Then Return NoCounter
            Dim difference As Long = c.Totals(2 * n) - c.Totals(2 * n + 1)
            count = CUInt(difference And &HFFFFFFFFL)
            overflow = CUShort((Math.Abs(difference) >> 32) And &HFFFFL)
            Return 0
        End Function

        ''' <summary>Channel ch's input frequency in Hz.</summary>
        Public Shared Function ReadFreq(ByVal slot As Integer, ByVal ch As Integer, ByRef f As Single) As Integer
            If Find(slot) Is Nothing Then Return NoModule
            f = CSng(Numbers("WINCON_I8080_INPUT", 8)(ch))
            Return 0
        End Function

        Public Shared Function ClrCnt(ByVal slot As Integer, ByVal ch As Integer) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            c.Totals(ch) = 0
            c.Fractions(ch) = 0
            Log(slot, "I8080", "ClrCnt", ch)
            Return 0
        End Function

        Public Shared Function SetChannelMode(ByVal slot As Integer, ByVal ch As Integer, ByVal mode As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            c.Modes(ch) = mode
            Log(slot, "I8080", "SetChannelMode", ch, mode.ToString("X"))
            Return 0
        End Function

        Public Shared Function ReadChannelMode(ByVal slot As Integer, ByVal ch As Integer, ByRef mode As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            mode = c.Modes(ch)
            Return 0
        End Function

        ''' <summary>Bit n is channel n's invert bit (&amp;H80 of its mode).</summary>
        Public Shared Function ReadXorRegister(ByVal slot As Integer, ByRef value As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            value = InvertBits(c)
            Return 0
        End Function

        ''' <summary>Bit n is channel n's input level XOR its invert bit.</summary>
        Public Shared Function ReadDiXor(ByVal slot As Integer, ByRef value As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            value = c.Levels Xor InvertBits(c)
            Return 0
        End Function

        Private Shared Function InvertBits(ByVal c As Card) As Short
            Dim bits As Short = 0
            For ch As Integer = 0 To 7
                If (c.Modes(ch) And &H80) <> 0 Then bits = bits Or CShort(1 << ch)
            Next
            Return bits
        End Function

        Public Shared Function SetFreqConfiguration(ByVal slot As Integer, ByVal autoTT As Short, ByVal autoVV As Short, ByVal lowTT As Short, ByVal lowVV As Short, ByVal highTT As Short, ByVal highVV As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            c.FreqConfig = New Short() {autoTT, autoVV, lowTT, lowVV, highTT, highVV}
            Log(slot, "I8080", "SetFreqConfiguration", autoTT, autoVV, lowTT, lowVV, highTT, highVV)
            Return 0
        End Function

        Public Shared Function ReadFreqConfiguration(ByVal slot As Integer, ByRef autoTT As Short, ByRef autoVV As Short, ByRef lowTT As Short, ByRef lowVV As Short, ByRef highTT As Short, ByRef highVV As Short) As Integer
            Dim c As Card = Find(slot)
            If c Is Nothing Then Return NoModule
            autoTT = c.FreqConfig(0) : autoVV = c.FreqConfig(1)
            lowTT = c.FreqConfig(2) : lowVV = c.FreqConfig(3)
            highTT = c.FreqConfig(4) : highVV = c.FreqConfig(5)
            Return 0
        End Function
    End Class
End Class
