' Stand-in for the HMP300-HV module, which is a device: it answers Modbus RTU functions 3 (read
' registers), 5 (write coil) and 6 (write register) for addresses 1 and 0 on a serial port, from
' a table of 65536 registers and one of coils. Register 1300 holds the module type &H12E, the
' others 0 unless given on the command line. Each write it takes is printed.
'   mono ModuleStub.exe PORT [register=value ...]
Module Program
    Private ReadOnly Registers(65535) As Integer
    Private ReadOnly Coils(65535) As Boolean

    Function Crc(ByVal frame As IList(Of Byte), ByVal count As Integer) As Integer
        Dim value As Integer = &HFFFF
        For i As Integer = 0 To count - 1
            value = value Xor frame(i)
            For bit As Integer = 0 To 7
                value = If((value And 1) <> 0, (value >> 1) Xor &HA001, value >> 1)
            Next
        Next
        Return value
    End Function

    Sub Send(ByVal port As IO.Ports.SerialPort, ByVal answer As List(Of Byte))
        Dim check As Integer = Crc(answer, answer.Count)
        answer.Add(CByte(check And &HFF))
        answer.Add(CByte(check >> 8))
        port.Write(answer.ToArray(), 0, answer.Count)
    End Sub

    Sub Main(ByVal args() As String)
        Registers(1300) = &H12E
        For Each pair As String In args.Skip(1)
            Dim parts() As String = pair.Split("="c)
            Registers(CInt(parts(0))) = CInt(parts(1))
        Next
        Dim port As New IO.Ports.SerialPort(args(0), 9600)
        port.Open()
        Console.WriteLine("module ready on " & args(0))
        Dim frame As New List(Of Byte)
        Do
            frame.Add(CByte(port.ReadByte()))
            If frame.Count < 8 Then Continue Do
            ' Every request of these functions is 8 bytes; a frame that fails its CRC loses its
            ' first byte, so the stand-in finds the next frame.
            If Crc(frame, 6) <> frame(6) + frame(7) * 256 Then
                frame.RemoveAt(0)
                Continue Do
            End If
            Dim address As Integer = frame(0), func As Integer = frame(1)
            Dim register As Integer = frame(2) * 256 + frame(3), value As Integer = frame(4) * 256 + frame(5)
            Dim answer As New List(Of Byte) From {frame(0), frame(1)}
            If address <> 1 And address <> 0 Then
                ' Another module's request: no answer.
            ElseIf func = 3 And register + value <= 65536 Then
                ' The byte count keeps its low byte: 180 registers make 360 bytes.
                answer.Add(CByte((value * 2) And &HFF))
                For i As Integer = register To register + value - 1
                    answer.Add(CByte((Registers(i) >> 8) And &HFF))
                    answer.Add(CByte(Registers(i) And &HFF))
                Next
                Send(port, answer)
            ElseIf func = 6 Then
                Registers(register) = value
                Console.WriteLine("write register " & register & " = " & value)
                Send(port, New List(Of Byte)(frame.Take(6)))
            ElseIf func = 5 Then
                Coils(register) = (value = &HFF00)
                Console.WriteLine("write coil " & register & " = " & Hex(value))
                Send(port, New List(Of Byte)(frame.Take(6)))
            Else
                ' Illegal function or address.
                answer(1) = CByte(func Or &H80)
                answer.Add(CByte(If(func = 3, 2, 1)))
                Send(port, answer)
            End If
            frame.Clear()
        Loop
    End Sub
End Module
