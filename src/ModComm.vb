Imports System.IO.Ports

''' <summary>
''' The serial link to the transmitter. A frame is one line of two-digit hex bytes separated by
''' single spaces: command, channel, index, then the length asked for (reads) or the value
''' (writes). The device answers with one line that repeats command, channel and index and
''' carries the data from the 4th byte on.
''' </summary>
Module ModComm

    Public bOpenPort As Boolean
    Public sSerialPort As String
    Public sNrCanal As String
    Public sScreen As String
    Public sCanalCorrente As String
    Public iChannel As Integer
    ' The device's last reply, or "" when none came.
    Public sDataHartCmd As String = ""

    Private oPort As SerialPort

    ' The code of each choice is its position in the lists that frmMain_Load puts in the combos.
    Private ReadOnly sUnits() As String = {"%", "mA", "°C", "°F", "mmH2O", "psi", "bar", "mbar",
        "Kgf/cm2", "Pa", "MPa", "kPa", "Torr", "atm", "gf/cm2", "InH2O", "ftH2O", "InHg", "mmHg",
        "K", "°R", "mV", "V", "ohm", "g/s", "g/min", "g/h", "Kg/s", "Kg/min", "Kg/h", "kg/d",
        "T/min", "T/h", "T/d", "lb/s", "lb/min", "lb/h", "lb/d", "m3/s", "m3/min", "m3/h", "m3/d",
        "L/s", "L/min", "L/h", "CFS", "CFM", "CFH", "ft3/d", "Gal/s", "GPM", "Gal/h", "Gal/d",
        "bbl/s", "bbl/min", "bbl/h", "bbl/d", "Kg/m3", "g/cm3", "lb/ft3", "Baume", "Brix",
        "%sol/wt", "Plato", "GL", "INPM", "API", "Concentration", "mca"}
    Private ReadOnly sFunctions() As String = {"Linear", "Raiz"}
    Private ReadOnly sEnableTot() As String = {"On", "Off"}

    ''' <summary>
    ''' Opens sSerialPort, closing the port opened before. bOpenPort tells whether it opened.
    ''' </summary>
    Public Sub Init()
        bOpenPort = False
        Try
            If oPort IsNot Nothing Then oPort.Close()
            oPort = New SerialPort(sSerialPort)
            oPort.NewLine = vbLf
            oPort.ReadTimeout = 500
            oPort.Open()
            bOpenPort = True
        Catch ex As Exception
            'Port not opened
        End Try
    End Sub

    Public Sub ReadCmd(ByVal iCmd As Integer, ByVal iCanal As Integer, ByVal iIndex As Integer, ByVal iLength As Integer)
        SendFrame(String.Format("{0:X2} {1:X2} {2:X2} {3:X2}", iCmd, iCanal, iIndex, iLength))
    End Sub

    Public Sub WriteCmd(ByVal iCmd As Integer, ByVal iCanal As Integer, ByVal iIndex As Integer, ByVal sValue As String)
        SendFrame(String.Format("{0:X2} {1:X2} {2:X2} {3}", iCmd, iCanal, iIndex, sValue))
    End Sub

    Private Sub SendFrame(ByVal sFrame As String)
        sDataHartCmd = ""
        Try
            ' A late reply to an earlier frame is dropped so that it can't pass for this one's.
            oPort.DiscardInBuffer()
            oPort.WriteLine(sFrame)
            sDataHartCmd = oPort.ReadLine().Trim()
        Catch ex As Exception
            'No reply
        End Try
    End Sub

    ''' <summary>
    ''' "HH HH HH HH", an IEEE 754 single with its most significant byte first, as a number.
    ''' </summary>
    Public Function Ieee_Float(ByVal sHex As String) As Single
        Return BitConverter.ToSingle(BitConverter.GetBytes(StringTo32Bits(sHex)), 0)
    End Function

    Public Function Float_Ieee(ByVal fValue As Single) As String
        Dim b() As Byte = BitConverter.GetBytes(fValue)
        ' BitConverter gives the least significant byte first.
        Return String.Format("{3:X2} {2:X2} {1:X2} {0:X2}", b(0), b(1), b(2), b(3))
    End Function

    Public Function StringTo32Bits(ByVal sHex As String) As UInteger
        Return Convert.ToUInt32(sHex.Replace(" ", ""), 16)
    End Function

    Public Function GetUnit(ByVal sCode As String) As String
        Return GetItem(sUnits, sCode)
    End Function

    Public Function SetUnit(ByVal sText As String) As String
        Return SetItem(sUnits, sText)
    End Function

    Public Function GetFunction(ByVal sCode As String) As String
        Return GetItem(sFunctions, sCode)
    End Function

    Public Function SetFunction(ByVal sText As String) As String
        Return SetItem(sFunctions, sText)
    End Function

    Public Function GetEnableTot(ByVal sCode As String) As String
        Return GetItem(sEnableTot, sCode)
    End Function

    Public Function SetEnableTot(ByVal sText As String) As String
        Return SetItem(sEnableTot, sText)
    End Function

    ' The text whose position in sList is the code "HH", or "" for a code past its end.
    Private Function GetItem(ByVal sList() As String, ByVal sCode As String) As String
        Dim i As Integer = Convert.ToInt32(sCode, 16)
        If i < sList.Length Then Return sList(i)
        Return ""
    End Function

    ' The code "HH" of sText, or "" when sText isn't in sList.
    Private Function SetItem(ByVal sList() As String, ByVal sText As String) As String
        Dim i As Integer = Array.IndexOf(sList, sText)
        If i < 0 Then Return ""
        Return i.ToString("X2")
    End Function

End Module
