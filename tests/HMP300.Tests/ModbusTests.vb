''' <summary>
''' Transfers that fail: no module, a closed port, and replies that do not check out.
''' </summary>
Public Class ModbusTests
    <Fact>
    Public Sub NoReplyFailsAndPollingStartsAgain()
        Using link As New ModuleLink(False)
            UI.Run(Sub()
                       Try
                           ' The port is still closed here, so the call returns False without
                           ' sending.
                           Assert.False(ModbusRTU.ReadWriteData(1, 3, 1300, 1, 0))
                           Define.COM.PortName = link.App
                           Define.COM.Open()
                           ' No module is on the far end. At the default 9600 baud the wait ends
                           ' after 500 + 16 * 10000 \ 9600 = 516 ms.
                           Assert.False(ModbusRTU.ReadWriteData(1, 6, 1000, 1, 0))
                           Define.WorkNum = 1
                           ' Step 1 with a pending module read must give up and set WorkNum back
                           ' to 0.
                           Define.ComCmd.RModeConfig = True
                           MainF.Module_Main()
                           Assert.Equal(0, Define.WorkNum)
                       Finally
                           Define.COM.Close()
                       End Try
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' The test answers on the module's end with each reply in turn.
    ''' </summary>
    <Fact>
    Public Sub RepliesAreCheckedByCrcAddressAndFunction()
        ' The replies answer in order: first a valid one, then a bad CRC, then a wrong address,
        ' then an exception reply.
        Dim replies As String() = {"01 03 02 01 2e 39 c8", "01 03 02 01 2e 39 c9", "02 03 02 01 2e 7d c8", "01 83 02 c0 f1"}
        Using link As New ModuleLink(False), far As New IO.Ports.SerialPort(link.Far)
            far.Open()
            ' Each request is read in full before the reply is written, so the reply arrives after
            ' ReadWriteData has discarded its input buffer.
            Dim answering As New Thread(Sub()
                                            For Each reply As String In replies
                                                Dim request(7) As Byte
                                                For i As Integer = 0 To 7
                                                    request(i) = CByte(far.ReadByte())
                                                Next
                                                Dim bytes() As Byte = reply.Split(" "c).Select(Function(h) Convert.ToByte(h, 16)).ToArray()
                                                far.Write(bytes, 0, bytes.Length)
                                            Next
                                        End Sub)
            answering.Start()
            UI.Run(Sub()
                       Try
                           Define.COM.PortName = link.App
                           Define.COM.Open()
                           ' With InData cleared, ReadWriteData must allocate it. Register 1300
                           ' maps to config index 72, so InData ends with 73 entries.
                           Define.InData = Nothing
                           Assert.True(ModbusRTU.ReadWriteData(1, 3, 1300, 1, 0))
                           Assert.Equal(&H12E, Define.InData(72))
                           Assert.False(ModbusRTU.ReadWriteData(1, 3, 1300, 1, 0))
                           Assert.False(ModbusRTU.ReadWriteData(1, 3, 1300, 1, 0))
                           ' The function byte with bit 7 set fails the call as soon as two bytes
                           ' arrive, without waiting for the full length.
                           Assert.False(ModbusRTU.ReadWriteData(1, 3, 1300, 1, 0))
                       Finally
                           Define.COM.Close()
                       End Try
                   End Sub)
            ' The answering thread is joined before the serial pair is closed.
            answering.Join()
        End Using
    End Sub
End Class
