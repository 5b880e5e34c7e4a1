''' <summary>
''' Trim de Corrente with two channels.
''' </summary>
Public Class TrimTests

    <Fact>
    Public Sub TrimScreen_ReadsTheChosenChannel_EveryFiveSeconds()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "2")
            ' The last argument answers the input box that asks for the channel. Channel 2's loop
            ' current is 8 mA, which is shown as 8.000.
            SelectNode(f, "Trim de Corrente", "2")
            Assert.True(f.PnlTrimCurrent.Visible)
            Assert.True(f.GroupBox4.Visible)
            Assert.Equal("8.000", f.txtCurrentActual.Text)
            f.txtCurrentActual.Text = ""
            Wait(6000)
            Assert.Equal("8.000", f.txtCurrentActual.Text)
            SelectNode(f, "OBRAREN10")
            ' Channel 3 is beyond the two set in Init.txt, so the trim screen is not shown and the
            ' picture stays.
            SelectNode(f, "Trim de Corrente", "3")
            Assert.False(f.PnlTrimCurrent.Visible)
            Assert.True(f.pnlPicture.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Aplicar_TrimsTheChosenChannel_AndFailsAfterTenTriesWithoutAnswer()
        Using oDevice As New Device(), f As frmMain = Start(oDevice.Port, "2")
            SelectNode(f, "Trim de Corrente", "1")
            ' The answers go, in order, to the message boxes that the trim opens. Each
            ' acknowledged command 6 moves the device's current an eighth of the way toward 4 mA,
            ' and command 7 does the same toward 20 mA.
            Click(f.ApplyCurrent, "OK", "Yes")
            Assert.Equal("Aprovado", f.lbChn1Status4mA.Text)
            Assert.Equal("Não Trimado", f.lbChn2Status4mA.Text)
            ' The factory trim at 4 mA went to channel 1.
            Assert.Equal("02 01 08", ModComm.sDataHartCmd)
            f.RdBtt20mA.Checked = True
            Click(f.ApplyCurrent, "OK", "No")
            Assert.Equal("Aprovado", f.lbChn1Status20mA.Text)
            Assert.Equal("Não Trimado", f.lbChn2Status20mA.Text)
            ' The device stops answering while the current is far from 4 mA.
            oDevice.Dispose()
            f.RdBtt4mA.Checked = True
            ' With the device gone, every try goes unanswered, so after ten tries the trim is
            ' marked as failed.
            Click(f.ApplyCurrent, "OK", "OK")
            Assert.Equal("Reprovado", f.lbChn1Status4mA.Text)
        End Using
    End Sub

End Class
