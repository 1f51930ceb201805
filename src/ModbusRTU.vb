''' <summary>
''' Modbus RTU transfers with the module on Define.COM.
''' </summary>
Module ModbusRTU
    ''' <summary>
    ''' The configuration blocks: first register, config index of that register, register count.
    ''' WriteConfig maps the indices to the addresses in the same way.
    ''' </summary>
    Private ReadOnly ConfigBlock(,) As Integer = {{1000, 0, 22}, {1100, 22, 16}, {1200, 38, 34}, {1300, 72, 11}, {1600, 83, 12}, {1400, 95, 17}}

    Private Function CRC16(ByVal data() As Byte, ByVal count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            crc = crc Xor data(i)
            For bit As Integer = 1 To 8
                If (crc And 1) = 1 Then
                    crc = (crc >> 1) Xor &HA001
                Else
                    crc = crc >> 1
                End If
            Next
        Next
        Return crc
    End Function

    ''' <summary>
    ''' One transfer: function 3 reads Value registers from Register into InData, from the config
    ''' index of that register (0 for any other register) plus Offset; functions 5 and 6 write
    ''' Value to a coil or a register. False on a closed port, a timeout or a bad reply.
    ''' </summary>
    Public Function ReadWriteData(ByVal Addr As Byte, ByVal Func As Byte, ByVal Register As Integer, ByVal Value As Integer, ByVal Offset As Integer) As Boolean
        If Not Define.COM.IsOpen Then Return False
        Dim request() As Byte = {Addr, Func, CByte((Register >> 8) And &HFF), CByte(Register And &HFF), CByte((Value >> 8) And &HFF), CByte(Value And &HFF), 0, 0}
        Dim crc As Integer = CRC16(request, 6)
        request(6) = CByte(crc And &HFF)
        request(7) = CByte(crc >> 8)

        ' A read answers address, function, byte count, the registers and the CRC; a write echoes
        ' the request.
        Dim length As Integer = IIf(Func = 3, 5 + 2 * Value, 8)
        Dim reply(length - 1) As Byte
        Dim count As Integer = 0
        Dim timeout As Long = 500 + (8 + length) * 10000L \ Define.COM.BaudRate
        Try
            Define.COM.DiscardInBuffer()
            Define.COM.Write(request, 0, 8)
            Dim watch As Stopwatch = Stopwatch.StartNew()
            Do While count < length
                If Define.COM.BytesToRead > 0 Then
                    count += Define.COM.Read(reply, count, Math.Min(Define.COM.BytesToRead, length - count))
                    ' An exception reply (function with bit 7 set) is shorter than the answer.
                    If count >= 2 AndAlso reply(1) <> Func Then Return False
                ElseIf watch.ElapsedMilliseconds > timeout Then
                    Return False
                Else
                    ' Keeps the window, and so the Cancel button, alive while waiting.
                    Application.DoEvents()
                    Threading.Thread.Sleep(1)
                End If
            Loop
        Catch ex As Exception
            Return False
        End Try

        crc = CRC16(reply, length - 2)
        If reply(length - 2) <> (crc And &HFF) Or reply(length - 1) <> (crc >> 8) Or reply(0) <> Addr Then Return False

        If Func = 3 Then
            ' The byte count field holds the low byte of the count (180 registers make 360 bytes).
            If reply(2) <> ((2 * Value) And &HFF) Then Return False
            Dim start As Integer = Offset
            For i As Integer = 0 To 5
                If ConfigBlock(i, 0) = Register Then start += ConfigBlock(i, 1)
            Next
            If Define.InData Is Nothing OrElse Define.InData.Length < start + Value Then ReDim Preserve Define.InData(start + Value - 1)
            For i As Integer = 0 To Value - 1
                Define.InData(start + i) = reply(3 + 2 * i) * 256 + reply(4 + 2 * i)
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Reads the six configuration blocks into InData(0..111). False at the first failure.
    ''' </summary>
    Public Function ReadModConfig() As Boolean
        ReDim Define.InData(111)
        For i As Integer = 0 To 5
            If Not ReadWriteData(Define.ModAddr, 3, ConfigBlock(i, 0), ConfigBlock(i, 2), 0) Then Return False
        Next
        Return True
    End Function
End Module
