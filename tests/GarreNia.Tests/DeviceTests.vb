''' <summary>
''' The screens that read and write the device through ModComm.
''' </summary>
Public Class DeviceTests

    ''' <summary>
    ''' The first block points Init.txt at a temp-folder path where nothing exists, so opening must
    ''' fail at the first selection and the screen stays on the picture. The second block runs
    ''' against a live device and shows that the same selection opens the port.
    ''' </summary>
    <Fact>
    Public Sub Port_OpensAtFirstSelection_OrLeavesTheScreenWhenItCant()
        Using f As frmMain = Start(Path.Combine(Path.GetTempPath(), "no-such-port"), "1")
            SelectNode(f, "Configuração")
            Assert.False(ModComm.bOpenPort)
            Assert.False(f.PnlConfiguracao.Visible)
            Assert.True(f.pnlPicture.Visible)
        End Using
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "1")
            SelectNode(f, "Configuração")
            Assert.True(ModComm.bOpenPort)
            Assert.True(f.PnlConfiguracao.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub RootNode_ShowsThePicture()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "1")
            SelectNode(f, "Configuração")
            SelectNode(f, "OBRAREN10")
            Assert.True(f.pnlPicture.Visible)
            Assert.False(f.PnlConfiguracao.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' With one channel in Init.txt, only channel 1 is read and only its group is shown. The
    ''' expected texts are the device's starting values for channel 1: a range of 0 to 100, serial
    ''' 123456 from the bytes 00 01 E2 40, unit code 05, and function and totalizer codes of 00.
    ''' </summary>
    <Fact>
    Public Sub Configuracao_ReadsChannelOne()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "1")
            SelectNode(f, "Configuração")
            Assert.Equal("123456", f.txtSerialNumberDataSheet.Text)
            Assert.Equal("psi", f.cmbUnitCh1.Text)
            Assert.Equal("0.000", f.txt0Ch1.Text)
            Assert.Equal("100.000", f.txt100Ch1.Text)
            Assert.Equal("Linear", f.cmbFunctionCh1.Text)
            Assert.Equal("On", f.cmbTotEnableCh1.Text)
            Assert.Equal("0.000", f.txtPresetValueCh1.Text)
            Assert.False(f.GroupBoxCh2.Visible)
        End Using
    End Sub

    ''' <summary>
    ''' With two channels, all twelve fields and buttons are in play, and numbers come back with
    ''' three decimals, so -2.5 reads as -2.500. The device keeps the bytes of each write as the
    ''' value of the matching read, which is what lets the readback match the typed value.
    ''' </summary>
    <Fact>
    Public Sub Configuracao_EachWriteButtonWritesAndReadsBack()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "2")
            SelectNode(f, "Configuração")
            Dim oFields() As Control = {f.cmbUnitCh1, f.txt0Ch1, f.txt100Ch1, f.cmbFunctionCh1, f.cmbTotEnableCh1, f.txtPresetValueCh1,
                                        f.cmbUnitCh2, f.txt0Ch2, f.txt100Ch2, f.cmbFunctionCh2, f.cmbTotEnableCh2, f.txtPresetValueCh2}
            Dim oButtons() As Button = {f.BttWrite1, f.BttWrite2, f.BttWrite3, f.BttWrite4, f.BttWrite5, f.BttWrite6,
                                        f.BttWrite7, f.BttWrite8, f.BttWrite9, f.BttWrite10, f.BttWrite11, f.BttWrite12}
            Dim sTyped() As String = {"mbar", "-2.5", "250", "Raiz", "Off", "7.25", "kPa", "1.5", "75", "Raiz", "Off", "3"}
            Dim sRead() As String = {"mbar", "-2.500", "250.000", "Raiz", "Off", "7.250", "kPa", "1.500", "75.000", "Raiz", "Off", "3.000"}
            WriteEach(oFields, oButtons, sTyped, sRead)
            ' What was written is on the device: a new reading shows it.
            SelectNode(f, "OBRAREN10")
            SelectNode(f, "Configuração")
            Assert.Equal(sRead, oFields.Select(Function(c) c.Text))
        End Using
    End Sub

    ''' <summary>
    ''' The totals are 123.5 times the channel number. Flow follows from the loop current on a 4 to
    ''' 20 mA span: channel 1 gives (12 - 4) / 16 × 100 = 50, and channel 2 gives (8 - 4) / 16 × 50
    ''' = 12.5. Flow texts carry no fixed decimals.
    ''' </summary>
    <Fact>
    Public Sub Totalizador_ReadsTotalsAndFlow_AndRereadsEveryFiveSeconds()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "2")
            SelectNode(f, "Totalizador")
            Assert.Equal("123.500", f.txtTot1.Text)
            Assert.Equal("247.000", f.txtTot2.Text)
            Assert.Equal("0.000", f.txtPresetValueTot1.Text)
            Assert.Equal("bar", f.cmbunittot2.Text)
            Assert.Equal("On", f.cmbenabletot2.Text)
            ' 12 mA on 0 to 100, and 8 mA on 0 to 50.
            Assert.Equal("50", f.txtVazaotot1.Text)
            Assert.Equal("12.5", f.txtVazaotot2.Text)
            ' Emptying the totals and then waiting past one five-second period shows that a new
            ' reading refills them, rather than the first reading staying on screen.
            f.txtTot1.Text = ""
            f.txtTot2.Text = ""
            Wait(6500)
            Assert.Equal("123.500", f.txtTot1.Text)
            Assert.Equal("247.000", f.txtTot2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Totalizador_ButtonsWriteAndReadBack_ResetClearsTheTotal()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "2")
            SelectNode(f, "Totalizador")
            Dim oFields() As Control = {f.txtPresetValueTot1, f.cmbunittot1, f.cmbenabletot1, f.txtPresetValueTot2, f.cmbunittot2, f.cmbenabletot2}
            Dim oButtons() As Button = {f.BttWrite15, f.BttWrite16, f.BttWrite17, f.BttWrite19, f.BttWrite20, f.BttWrite21}
            Dim sTyped() As String = {"10", "m3/h", "Off", "20.5", "L/min", "Off"}
            Dim sRead() As String = {"10.000", "m3/h", "Off", "20.500", "L/min", "Off"}
            WriteEach(oFields, oButtons, sTyped, sRead)
            ' BttWrite14 and BttWrite18 are the resets. The device turns a reset write into the
            ' total it reads, and the wait lets the periodic reread bring 0.000 into both totals.
            Click(f.BttWrite14)
            Click(f.BttWrite18)
            Wait(6500)
            Assert.Equal("0.000", f.txtTot1.Text)
            Assert.Equal("0.000", f.txtTot2.Text)
        End Using
    End Sub

    ' Types each value, presses its Write button, and checks the value that the device gives back.
    Private Sub WriteEach(ByVal oFields() As Control, ByVal oButtons() As Button, ByVal sTyped() As String, ByVal sRead() As String)
        ' The four arrays run in parallel by index. The check comes right after each click, so
        ' each button must read its value back itself rather than leave it to a timer.
        For i As Integer = 0 To oFields.Length - 1
            oFields(i).Text = sTyped(i)
            Click(oButtons(i))
            Assert.Equal(sRead(i), oFields(i).Text)
        Next
    End Sub

End Class
