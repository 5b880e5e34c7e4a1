Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables DataSheet "
    ' Trim error (% of span) and result of the last current trim, by current and channel.
    Dim sTrim4mA_R1 As String
    Dim sTrim4mA_R2 As String
    Dim sTrim20mA_R1 As String
    Dim sTrim20mA_R2 As String
    Dim sStatusTrim4mA_R1 As String
    Dim sStatusTrim4mA_R2 As String
    Dim sStatusTrim20mA_R1 As String
    Dim sStatusTrim20mA_R2 As String
#End Region

End Class
