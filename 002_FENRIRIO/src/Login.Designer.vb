<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login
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

    Friend WithEvents panel_top As Telerik.WinControls.UI.RadPanel
    Friend WithEvents Label_Top_Panel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btn_close As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents top_linha As TableLayoutPanel
    Friend WithEvents TableLayoutPanel_central As TableLayoutPanel
    Friend WithEvents Panel_central As Panel
    Friend WithEvents Cancel_Button As Telerik.WinControls.UI.RadButton
    Friend WithEvents OK_Button As Telerik.WinControls.UI.RadButton
    Friend WithEvents txt_password As Telerik.WinControls.UI.RadTextBox
End Class
