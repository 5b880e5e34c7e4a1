''' <summary>
''' The main window and what it reads from Init.txt.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_OpensMainWindowWithMenuTreeAndIcons()
        ' Starting only reads Init.txt: line one gives the port and line two the channel count. No
        ' device is needed because no node is selected yet.
        Using f As frmMain = Start("COM7", "2")
            Assert.Equal("OBRAREN10 Tool", f.Text)
            Dim oMenu As MenuItem = f.Menu.MenuItems(0)
            Assert.Equal("&Menu", oMenu.Text)
            Assert.Equal({"&Com Config", "&About", "-", "Sair"}, oMenu.MenuItems.Cast(Of MenuItem).Select(Function(m) m.Text))
            Dim oRoot As TreeNode = f.TreeView.Nodes(0)
            Assert.Equal("OBRAREN10", oRoot.Text)
            Assert.Equal({"Configuração", "Trim de Corrente", "Totalizador"}, oRoot.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal(18, f.ImageList1.Images.Count)
            Assert.NotNull(f.PictureBox5.Image)
            Assert.NotNull(f.PictureBox1.Image)
            Assert.NotNull(f.Icon)
            Assert.True(f.pnlPicture.Visible)
            Assert.Equal("COM7", ModComm.sSerialPort)
            Assert.Equal("2", ModComm.sNrCanal)
        End Using
    End Sub

    <Fact>
    Public Sub Start_MissingFileOrEmptyLineKeepsCom1AndOneChannel()
        ' Deleting the file and passing Nothing, which Start does not write, tests the defaults
        ' with no Init.txt at all.
        File.Delete(InitTxt)
        Using f As frmMain = Start(Nothing)
            Assert.Equal("COM1", ModComm.sSerialPort)
            Assert.Equal("1", ModComm.sNrCanal)
        End Using
        ' An empty line keeps only its own default, and the other line is still read.
        Using f As frmMain = Start("", "2")
            Assert.Equal("COM1", ModComm.sSerialPort)
            Assert.Equal("2", ModComm.sNrCanal)
        End Using
        Using f As frmMain = Start("COM3", "")
            Assert.Equal("COM3", ModComm.sSerialPort)
            Assert.Equal("1", ModComm.sNrCanal)
        End Using
    End Sub

End Class
