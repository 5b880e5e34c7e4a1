''' <summary>
''' The items of the Menu.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Looks up an entry of the first top-level menu by its exact text, &amp; marker included;
    ''' First throws when no entry matches.
    ''' </summary>
    Private Function Item(ByVal f As frmMain, ByVal sText As String) As MenuItem
        Return f.Menu.MenuItems(0).MenuItems.Cast(Of MenuItem).First(Function(m) m.Text = sText)
    End Function

    <Fact>
    Public Sub ComConfig_ChangeTakesEffectAndIsReadAtNextStart()
        ' Both devices start together, so the new port already exists when it is chosen. ModComm
        ' takes the new port and channel count as soon as OK is pressed.
        Using oOld As New Device(), oNew As New Device()
            Using f As frmMain = Start(oOld.Port, "1")
                Item(f, "&Com Config").PerformClick()
                Dim oConf As frmConf = OpenForm(Of frmConf)()
                Assert.Equal(oOld.Port, oConf.cmbSerialPort.Text)
                Assert.Equal("1", oConf.cmbCanal.Text)
                oConf.cmbSerialPort.Text = oNew.Port
                oConf.cmbCanal.Text = "2"
                oConf.BttOK.PerformClick()
                Assert.Equal(oNew.Port, ModComm.sSerialPort)
                Assert.Equal("2", ModComm.sNrCanal)
                ' The old device stops: what the screen now shows comes through the new port.
                oOld.Dispose()
                SelectNode(f, "Configuração")
                Assert.True(f.GroupBoxCh2.Visible)
                ' Channel 2's top of range on the device is 100 / 2, hence 50.000.
                Assert.Equal("50.000", f.txt100Ch2.Text)
            End Using
            ' Start(Nothing) leaves Init.txt as it is, so these values can only come from what OK
            ' wrote to it.
            Using f As frmMain = Start(Nothing)
                Assert.Equal(oNew.Port, ModComm.sSerialPort)
                Assert.Equal("2", ModComm.sNrCanal)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub About_OpensAndCloses()
        Using f As frmMain = Start("COM7", "1")
            Item(f, "&About").PerformClick()
            Dim oAbout As frmAbout = OpenForm(Of frmAbout)()
            Assert.Equal("OBRAREN10 Tool", oAbout.lblProduct.Text)
            oAbout.BttOK.PerformClick()
            Assert.Null(OpenForm(Of frmAbout)())
        End Using
    End Sub

    <Fact>
    Public Sub Sair_ClosesTheProgram()
        ' There is no Using here, because closing through Sair is expected to leave the form
        ' disposed.
        Dim f As frmMain = Start("COM7", "1")
        Item(f, "Sair").PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

End Class
