<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditCalibration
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
    Friend WithEvents drop_tipo_calibracao As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Grid_Manual As Telerik.WinControls.UI.RadGridView
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents drop_historico As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Grid_Histórico As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Panel_dummy_para_history As Panel
End Class
