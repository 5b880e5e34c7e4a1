Imports System.IO.Ports

Public Class frmConf

    Private Sub frmConf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbSerialPort.Items.Clear()
        cmbSerialPort.Items.AddRange(SerialPort.GetPortNames())
        ' A form made anew after this one was closed shows the values in effect too.
        cmbSerialPort.Text = sSerialPort
        cmbCanal.Text = sNrCanal
    End Sub

    Private Sub BttOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttOK.Click
        sSerialPort = cmbSerialPort.Text
        sNrCanal = cmbCanal.Text
        ' The two lines that frmMain_Load reads at the next start.
        Dim oWriter As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Init.txt")
        oWriter.WriteLine(sSerialPort)
        oWriter.WriteLine(sNrCanal)
        oWriter.Close()
        ' The next tree selection opens the port now in effect.
        bOpenPort = False
        Me.Close()
    End Sub

    Private Sub BttCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttCancel.Click
        Me.Close()
    End Sub
End Class
