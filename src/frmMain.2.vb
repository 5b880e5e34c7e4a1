Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables DataSheet "

#End Region

End Class
