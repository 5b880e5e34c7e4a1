' Stand-in for the OBRAREN10 transmitter, a device that is not rebuilt here. It answers ModComm's
' frames, one line on standard input each, with one line on standard output; socat joins it to
' the pseudo-terminal that GarreNia opens as its serial port. It keeps each channel's settings,
' totalizer, serial number and a loop current that commands 6 and 7 move toward 4 and 20 mA.
Module DeviceStub

    ' The bytes that a read returns, by channel and read index.
    Private ReadOnly oValues As New Dictionary(Of String, String)
    ' Each write index changes the value read at another index (reset 23 sets the total, 20).
    Private ReadOnly oReadIndex As New Dictionary(Of Integer, Integer) From {
        {1, 0}, {3, 2}, {5, 4}, {18, 19}, {22, 21}, {24, 25}, {23, 20}}
    Private ReadOnly fCurrent() As Single = {0, 12.0F, 8.0F}

    Sub Main()
        For iChannel As Integer = 1 To 2
            oValues(Key(iChannel, 0)) = (4 + iChannel).ToString("X2") ' psi, bar
            oValues(Key(iChannel, 2)) = Hex4(0)
            oValues(Key(iChannel, 4)) = Hex4(100 / iChannel)
            oValues(Key(iChannel, 10)) = "00 01 E2 40"
            oValues(Key(iChannel, 19)) = "00" ' Linear
            oValues(Key(iChannel, 20)) = Hex4(123.5F * iChannel)
            oValues(Key(iChannel, 21)) = Hex4(0)
            oValues(Key(iChannel, 25)) = "00" ' On
        Next
        Dim sFrame As String = Console.ReadLine()
        Do While sFrame IsNot Nothing
            Console.WriteLine(Answer(sFrame.Trim().Split(" "c)))
            sFrame = Console.ReadLine()
        Loop
    End Sub

    ' The frame is command, channel, index, then the length (read, 2) or the value (write, 3 or 6).
    ' The answer repeats command, channel and index, followed by the data read.
    Private Function Answer(ByVal sBytes() As String) As String
        Dim iChannel As Integer = Convert.ToInt32(sBytes(1), 16)
        Dim iIndex As Integer = Convert.ToInt32(sBytes(2), 16)
        Dim sHead As String = String.Join(" ", sBytes, 0, 3)
        If sBytes(0) <> "02" Then
            oValues(Key(iChannel, oReadIndex(iIndex))) = String.Join(" ", sBytes, 3, sBytes.Length - 3)
            Return sHead
        End If
        Select Case iIndex
            Case 6
                fCurrent(iChannel) = 4 + (fCurrent(iChannel) - 4) / 8
            Case 7
                fCurrent(iChannel) = 20 + (fCurrent(iChannel) - 20) / 8
            Case 12
                Return sHead & " " & Hex4(fCurrent(iChannel))
            Case Else
                If oValues.ContainsKey(Key(iChannel, iIndex)) Then Return sHead & " " & oValues(Key(iChannel, iIndex))
        End Select
        ' Commands 6 to 9 (8 and 9 the factory trims) are only acknowledged.
        Return sHead
    End Function

    Private Function Key(ByVal iChannel As Integer, ByVal iIndex As Integer) As String
        Return iChannel & "/" & iIndex
    End Function

    ' An IEEE 754 single, most significant byte first.
    Private Function Hex4(ByVal fValue As Single) As String
        Dim b() As Byte = BitConverter.GetBytes(fValue)
        Return String.Format("{3:X2} {2:X2} {1:X2} {0:X2}", b(0), b(1), b(2), b(3))
    End Function

End Module
