' Declares the controls of a Windows Forms main window and its cleanup: a tree view, status strip,
' image list and picture boxes, a configuration panel with matching groups for two channels, and a
' totalizer panel. The constructor calls InitializeComponent before any other setup, and until
' that call every control field below is Nothing. Dispose releases the component container and
' then always hands off to the base form. The names pair each text box or combo box with a write
' button, but no code here links them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the container throws,
        ' so the form's window handle and child controls are released either way.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' may already be gone, so the container is touched only on an explicit Dispose. The
            ' container can also be Nothing if it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and destroys the window handle, so it has
            ' to run last, after the container is released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets a method on this form declare Handles for any of these controls. Friend
    ''' access lets other code in the same assembly read or set them directly.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictMain As System.Windows.Forms.PictureBox
    Friend WithEvents PnlConfiguracao As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' The channel 1 group holds function, unit, 0 and 100 values, preset value and totalizer
    ''' enable, with write buttons beside them. GroupBoxCh2 repeats this layout with Ch2 names, so a
    ''' change to one channel's controls usually needs the same change on the other.
    ''' </summary>
    Friend WithEvents GroupBoxChannel1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFunctionCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbUnitCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt100Ch1 As System.Windows.Forms.TextBox
    Friend WithEvents txt0Ch1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumberDataSheet As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BttWrite2 As System.Windows.Forms.Button
    Friend WithEvents BttWrite1 As System.Windows.Forms.Button
    Friend WithEvents cmbTotEnableCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPresetValueCh1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BttWrite6 As System.Windows.Forms.Button
    Friend WithEvents BttWrite5 As System.Windows.Forms.Button
    Friend WithEvents BttWrite4 As System.Windows.Forms.Button
    Friend WithEvents BttWrite3 As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCh2 As System.Windows.Forms.GroupBox
    Friend WithEvents BttWrite10 As System.Windows.Forms.Button
    Friend WithEvents BttWrite9 As System.Windows.Forms.Button
    Friend WithEvents cmbTotEnableCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPresetValueCh2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BttWrite8 As System.Windows.Forms.Button
    Friend WithEvents BttWrite7 As System.Windows.Forms.Button
    Friend WithEvents cmbFunctionCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbUnitCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt100Ch2 As System.Windows.Forms.TextBox
    Friend WithEvents txt0Ch2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    ''' <summary>
    ''' PnlTot is a separate panel from PnlConfiguracao. It holds a reset value box and a totalizer
    ''' group with enable, unit, preset and value fields plus a write button.
    ''' </summary>
    Friend WithEvents PnlTot As System.Windows.Forms.Panel
    Friend WithEvents txtResetValue As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents BttWrite17 As System.Windows.Forms.Button
    Friend WithEvents cmbenabletot1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbunittot1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTot1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPresetValueTot1 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVazaotot1 As System.Windows.Forms.TextBox

    'MENU 
    Dim mMenu As New Windows.Forms.MainMenu()

    ''' <summary>
    ''' Any setup added here has to come after InitializeComponent, because the control fields are
    ''' not assigned until that call returns.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

End Class
