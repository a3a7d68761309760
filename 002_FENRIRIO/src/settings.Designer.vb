<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents Group_Database As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txt_database_url As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lbl_port As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lbl_url As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txt_database_port As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents txt_password_1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Group_Access As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lbl_password_1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txt_password_2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lbl_password_2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Cancel_Button As Telerik.WinControls.UI.RadButton
    Friend WithEvents Group_Chart_Colors As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lbl_target As Telerik.WinControls.UI.RadLabel
    Friend WithEvents color_target As Telerik.WinControls.UI.RadColorBox
    Friend WithEvents color_tolerances As Telerik.WinControls.UI.RadColorBox
    Friend WithEvents lbl_tolerances As Telerik.WinControls.UI.RadLabel
    Friend WithEvents color_calibration_new As Telerik.WinControls.UI.RadColorBox
    Friend WithEvents lbl_calibration_new As Telerik.WinControls.UI.RadLabel
    Friend WithEvents color_calibration_old As Telerik.WinControls.UI.RadColorBox
    Friend WithEvents lbl_calibration_old As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Group_Export As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents drop_format As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lbl_path As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lbl_format As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btn_select_folder As Telerik.WinControls.UI.RadButton
    Friend WithEvents txt_export_path As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Group_Language As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents drop_language As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents label_version As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_connection_test As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lbl_status_tit As Telerik.WinControls.UI.RadLabel
End Class
