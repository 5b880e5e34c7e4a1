<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConf
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbSerialPort = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbCanal = New System.Windows.Forms.ComboBox
        Me.BttOK = New System.Windows.Forms.Button
        Me.BttCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Porta Serial:"
        '
        'cmbSerialPort
        '
        Me.cmbSerialPort.FormattingEnabled = True
        Me.cmbSerialPort.Location = New System.Drawing.Point(100, 15)
        Me.cmbSerialPort.Name = "cmbSerialPort"
        Me.cmbSerialPort.Size = New System.Drawing.Size(150, 21)
        Me.cmbSerialPort.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Canais:"
        '
        'cmbCanal
        '
        Me.cmbCanal.FormattingEnabled = True
        Me.cmbCanal.Items.AddRange(New Object() {"1", "2"})
        Me.cmbCanal.Location = New System.Drawing.Point(100, 49)
        Me.cmbCanal.Name = "cmbCanal"
        Me.cmbCanal.Size = New System.Drawing.Size(150, 21)
        Me.cmbCanal.TabIndex = 3
        '
        'BttOK
        '
        Me.BttOK.Location = New System.Drawing.Point(94, 88)
        Me.BttOK.Name = "BttOK"
        Me.BttOK.Size = New System.Drawing.Size(75, 23)
        Me.BttOK.TabIndex = 4
        Me.BttOK.Text = "OK"
        '
        'BttCancel
        '
        Me.BttCancel.Location = New System.Drawing.Point(175, 88)
        Me.BttCancel.Name = "BttCancel"
        Me.BttCancel.Size = New System.Drawing.Size(75, 23)
        Me.BttCancel.TabIndex = 5
        Me.BttCancel.Text = "Cancelar"
        '
        'frmConf
        '
        Me.AcceptButton = Me.BttOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BttCancel
        Me.ClientSize = New System.Drawing.Size(264, 125)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbSerialPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCanal)
        Me.Controls.Add(Me.BttOK)
        Me.Controls.Add(Me.BttCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Com Config"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbSerialPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCanal As System.Windows.Forms.ComboBox
    Friend WithEvents BttOK As System.Windows.Forms.Button
    Friend WithEvents BttCancel As System.Windows.Forms.Button
End Class
