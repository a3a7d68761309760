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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.Group_Database = New Telerik.WinControls.UI.RadGroupBox()
        Me.lbl_url = New Telerik.WinControls.UI.RadLabel()
        Me.txt_database_url = New Telerik.WinControls.UI.RadTextBox()
        Me.lbl_port = New Telerik.WinControls.UI.RadLabel()
        Me.txt_database_port = New Telerik.WinControls.UI.RadTextBox()
        Me.lbl_status_tit = New Telerik.WinControls.UI.RadLabel()
        Me.label_connection_test = New Telerik.WinControls.UI.RadLabel()
        Me.Group_Access = New Telerik.WinControls.UI.RadGroupBox()
        Me.lbl_password_1 = New Telerik.WinControls.UI.RadLabel()
        Me.txt_password_1 = New Telerik.WinControls.UI.RadTextBox()
        Me.lbl_password_2 = New Telerik.WinControls.UI.RadLabel()
        Me.txt_password_2 = New Telerik.WinControls.UI.RadTextBox()
        Me.Group_Export = New Telerik.WinControls.UI.RadGroupBox()
        Me.lbl_format = New Telerik.WinControls.UI.RadLabel()
        Me.drop_format = New Telerik.WinControls.UI.RadDropDownList()
        Me.lbl_path = New Telerik.WinControls.UI.RadLabel()
        Me.txt_export_path = New Telerik.WinControls.UI.RadTextBox()
        Me.btn_select_folder = New Telerik.WinControls.UI.RadButton()
        Me.Group_Chart_Colors = New Telerik.WinControls.UI.RadGroupBox()
        Me.lbl_target = New Telerik.WinControls.UI.RadLabel()
        Me.color_target = New Telerik.WinControls.UI.RadColorBox()
        Me.lbl_tolerances = New Telerik.WinControls.UI.RadLabel()
        Me.color_tolerances = New Telerik.WinControls.UI.RadColorBox()
        Me.lbl_calibration_old = New Telerik.WinControls.UI.RadLabel()
        Me.color_calibration_old = New Telerik.WinControls.UI.RadColorBox()
        Me.lbl_calibration_new = New Telerik.WinControls.UI.RadLabel()
        Me.color_calibration_new = New Telerik.WinControls.UI.RadColorBox()
        Me.Group_Language = New Telerik.WinControls.UI.RadGroupBox()
        Me.drop_language = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.Cancel_Button = New Telerik.WinControls.UI.RadButton()
        Me.label_version = New Telerik.WinControls.UI.RadLabel()
        Me.Group_Database.SuspendLayout()
        Me.Group_Access.SuspendLayout()
        Me.Group_Export.SuspendLayout()
        Me.Group_Chart_Colors.SuspendLayout()
        Me.Group_Language.SuspendLayout()
        Me.SuspendLayout()
        '
        'Group_Database
        '
        Me.Group_Database.Controls.Add(Me.lbl_url)
        Me.Group_Database.Controls.Add(Me.txt_database_url)
        Me.Group_Database.Controls.Add(Me.lbl_port)
        Me.Group_Database.Controls.Add(Me.txt_database_port)
        Me.Group_Database.Controls.Add(Me.lbl_status_tit)
        Me.Group_Database.Controls.Add(Me.label_connection_test)
        Me.Group_Database.Location = New System.Drawing.Point(20, 20)
        Me.Group_Database.Name = "Group_Database"
        Me.Group_Database.Size = New System.Drawing.Size(480, 160)
        Me.Group_Database.TabIndex = 0
        Me.Group_Database.Text = "Database"
        '
        'lbl_url
        '
        Me.lbl_url.Location = New System.Drawing.Point(15, 35)
        Me.lbl_url.Name = "lbl_url"
        Me.lbl_url.TabIndex = 0
        Me.lbl_url.Text = "URL:"
        '
        'txt_database_url
        '
        Me.txt_database_url.Location = New System.Drawing.Point(120, 32)
        Me.txt_database_url.Name = "txt_database_url"
        Me.txt_database_url.Size = New System.Drawing.Size(340, 24)
        Me.txt_database_url.TabIndex = 1
        '
        'lbl_port
        '
        Me.lbl_port.Location = New System.Drawing.Point(15, 70)
        Me.lbl_port.Name = "lbl_port"
        Me.lbl_port.TabIndex = 2
        Me.lbl_port.Text = "Port:"
        '
        'txt_database_port
        '
        Me.txt_database_port.Location = New System.Drawing.Point(120, 67)
        Me.txt_database_port.Name = "txt_database_port"
        Me.txt_database_port.Size = New System.Drawing.Size(100, 24)
        Me.txt_database_port.TabIndex = 3
        '
        'lbl_status_tit
        '
        Me.lbl_status_tit.Location = New System.Drawing.Point(15, 105)
        Me.lbl_status_tit.Name = "lbl_status_tit"
        Me.lbl_status_tit.TabIndex = 4
        Me.lbl_status_tit.Text = "Status:"
        '
        'label_connection_test
        '
        Me.label_connection_test.AutoSize = False
        Me.label_connection_test.Location = New System.Drawing.Point(120, 105)
        Me.label_connection_test.Name = "label_connection_test"
        Me.label_connection_test.Size = New System.Drawing.Size(340, 40)
        Me.label_connection_test.TabIndex = 5
        '
        'Group_Access
        '
        Me.Group_Access.Controls.Add(Me.lbl_password_1)
        Me.Group_Access.Controls.Add(Me.txt_password_1)
        Me.Group_Access.Controls.Add(Me.lbl_password_2)
        Me.Group_Access.Controls.Add(Me.txt_password_2)
        Me.Group_Access.Location = New System.Drawing.Point(20, 200)
        Me.Group_Access.Name = "Group_Access"
        Me.Group_Access.Size = New System.Drawing.Size(480, 110)
        Me.Group_Access.TabIndex = 1
        Me.Group_Access.Text = "Access to settings"
        '
        'lbl_password_1
        '
        Me.lbl_password_1.Location = New System.Drawing.Point(15, 35)
        Me.lbl_password_1.Name = "lbl_password_1"
        Me.lbl_password_1.TabIndex = 0
        Me.lbl_password_1.Text = "Password:"
        '
        'txt_password_1
        '
        Me.txt_password_1.Location = New System.Drawing.Point(120, 32)
        Me.txt_password_1.Name = "txt_password_1"
        Me.txt_password_1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_password_1.Size = New System.Drawing.Size(200, 24)
        Me.txt_password_1.TabIndex = 1
        '
        'lbl_password_2
        '
        Me.lbl_password_2.Location = New System.Drawing.Point(15, 70)
        Me.lbl_password_2.Name = "lbl_password_2"
        Me.lbl_password_2.TabIndex = 2
        Me.lbl_password_2.Text = "Password:"
        '
        'txt_password_2
        '
        Me.txt_password_2.Location = New System.Drawing.Point(120, 67)
        Me.txt_password_2.Name = "txt_password_2"
        Me.txt_password_2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_password_2.Size = New System.Drawing.Size(200, 24)
        Me.txt_password_2.TabIndex = 3
        '
        'Group_Export
        '
        Me.Group_Export.Controls.Add(Me.lbl_format)
        Me.Group_Export.Controls.Add(Me.drop_format)
        Me.Group_Export.Controls.Add(Me.lbl_path)
        Me.Group_Export.Controls.Add(Me.txt_export_path)
        Me.Group_Export.Controls.Add(Me.btn_select_folder)
        Me.Group_Export.Location = New System.Drawing.Point(20, 330)
        Me.Group_Export.Name = "Group_Export"
        Me.Group_Export.Size = New System.Drawing.Size(480, 110)
        Me.Group_Export.TabIndex = 2
        Me.Group_Export.Text = "Export settings"
        '
        'lbl_format
        '
        Me.lbl_format.Location = New System.Drawing.Point(15, 35)
        Me.lbl_format.Name = "lbl_format"
        Me.lbl_format.TabIndex = 0
        Me.lbl_format.Text = "Format:"
        '
        'drop_format
        '
        Me.drop_format.Location = New System.Drawing.Point(120, 32)
        Me.drop_format.Name = "drop_format"
        Me.drop_format.Size = New System.Drawing.Size(250, 24)
        Me.drop_format.TabIndex = 1
        '
        'lbl_path
        '
        Me.lbl_path.Location = New System.Drawing.Point(15, 70)
        Me.lbl_path.Name = "lbl_path"
        Me.lbl_path.TabIndex = 2
        Me.lbl_path.Text = "Path:"
        '
        'txt_export_path
        '
        Me.txt_export_path.Location = New System.Drawing.Point(120, 67)
        Me.txt_export_path.Name = "txt_export_path"
        Me.txt_export_path.Size = New System.Drawing.Size(260, 24)
        Me.txt_export_path.TabIndex = 3
        '
        'btn_select_folder
        '
        Me.btn_select_folder.Location = New System.Drawing.Point(390, 65)
        Me.btn_select_folder.Name = "btn_select_folder"
        Me.btn_select_folder.Size = New System.Drawing.Size(70, 28)
        Me.btn_select_folder.TabIndex = 4
        Me.btn_select_folder.Text = "..."
        '
        'Group_Chart_Colors
        '
        Me.Group_Chart_Colors.Controls.Add(Me.lbl_target)
        Me.Group_Chart_Colors.Controls.Add(Me.color_target)
        Me.Group_Chart_Colors.Controls.Add(Me.lbl_tolerances)
        Me.Group_Chart_Colors.Controls.Add(Me.color_tolerances)
        Me.Group_Chart_Colors.Controls.Add(Me.lbl_calibration_old)
        Me.Group_Chart_Colors.Controls.Add(Me.color_calibration_old)
        Me.Group_Chart_Colors.Controls.Add(Me.lbl_calibration_new)
        Me.Group_Chart_Colors.Controls.Add(Me.color_calibration_new)
        Me.Group_Chart_Colors.Location = New System.Drawing.Point(520, 20)
        Me.Group_Chart_Colors.Name = "Group_Chart_Colors"
        Me.Group_Chart_Colors.Size = New System.Drawing.Size(480, 180)
        Me.Group_Chart_Colors.TabIndex = 3
        Me.Group_Chart_Colors.Text = "Charts line colors"
        '
        'lbl_target
        '
        Me.lbl_target.Location = New System.Drawing.Point(15, 35)
        Me.lbl_target.Name = "lbl_target"
        Me.lbl_target.TabIndex = 0
        Me.lbl_target.Text = "Target:"
        '
        'color_target
        '
        Me.color_target.Location = New System.Drawing.Point(200, 32)
        Me.color_target.Name = "color_target"
        Me.color_target.Size = New System.Drawing.Size(150, 24)
        Me.color_target.TabIndex = 1
        '
        'lbl_tolerances
        '
        Me.lbl_tolerances.Location = New System.Drawing.Point(15, 70)
        Me.lbl_tolerances.Name = "lbl_tolerances"
        Me.lbl_tolerances.TabIndex = 2
        Me.lbl_tolerances.Text = "Tolerances:"
        '
        'color_tolerances
        '
        Me.color_tolerances.Location = New System.Drawing.Point(200, 67)
        Me.color_tolerances.Name = "color_tolerances"
        Me.color_tolerances.Size = New System.Drawing.Size(150, 24)
        Me.color_tolerances.TabIndex = 3
        '
        'lbl_calibration_old
        '
        Me.lbl_calibration_old.Location = New System.Drawing.Point(15, 105)
        Me.lbl_calibration_old.Name = "lbl_calibration_old"
        Me.lbl_calibration_old.TabIndex = 4
        Me.lbl_calibration_old.Text = "Calibration old:"
        '
        'color_calibration_old
        '
        Me.color_calibration_old.Location = New System.Drawing.Point(200, 102)
        Me.color_calibration_old.Name = "color_calibration_old"
        Me.color_calibration_old.Size = New System.Drawing.Size(150, 24)
        Me.color_calibration_old.TabIndex = 5
        '
        'lbl_calibration_new
        '
        Me.lbl_calibration_new.Location = New System.Drawing.Point(15, 140)
        Me.lbl_calibration_new.Name = "lbl_calibration_new"
        Me.lbl_calibration_new.TabIndex = 6
        Me.lbl_calibration_new.Text = "Calibration new:"
        '
        'color_calibration_new
        '
        Me.color_calibration_new.Location = New System.Drawing.Point(200, 137)
        Me.color_calibration_new.Name = "color_calibration_new"
        Me.color_calibration_new.Size = New System.Drawing.Size(150, 24)
        Me.color_calibration_new.TabIndex = 7
        '
        'Group_Language
        '
        Me.Group_Language.Controls.Add(Me.drop_language)
        Me.Group_Language.Location = New System.Drawing.Point(520, 220)
        Me.Group_Language.Name = "Group_Language"
        Me.Group_Language.Size = New System.Drawing.Size(480, 70)
        Me.Group_Language.TabIndex = 4
        Me.Group_Language.Text = "Language"
        '
        'drop_language
        '
        RadListDataItem1.Tag = "en"
        RadListDataItem1.Text = "English"
        RadListDataItem2.Tag = "pt"
        RadListDataItem2.Text = "Português"
        Me.drop_language.Items.Add(RadListDataItem1)
        Me.drop_language.Items.Add(RadListDataItem2)
        Me.drop_language.Location = New System.Drawing.Point(15, 30)
        Me.drop_language.Name = "drop_language"
        Me.drop_language.Size = New System.Drawing.Size(250, 24)
        Me.drop_language.TabIndex = 0
        '
        'RadButton1
        '
        Me.RadButton1.Location = New System.Drawing.Point(20, 460)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(100, 32)
        Me.RadButton1.TabIndex = 5
        Me.RadButton1.Text = "Save"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(130, 460)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(100, 32)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Cancel"
        '
        'label_version
        '
        Me.label_version.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.label_version.AutoSize = False
        Me.label_version.ForeColor = System.Drawing.Color.Gray
        Me.label_version.Location = New System.Drawing.Point(888, 670)
        Me.label_version.Name = "label_version"
        Me.label_version.Size = New System.Drawing.Size(300, 20)
        Me.label_version.TabIndex = 7
        Me.label_version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Group_Database)
        Me.Controls.Add(Me.Group_Access)
        Me.Controls.Add(Me.Group_Export)
        Me.Controls.Add(Me.Group_Chart_Colors)
        Me.Controls.Add(Me.Group_Language)
        Me.Controls.Add(Me.RadButton1)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.label_version)
        Me.Name = "Settings"
        Me.Size = New System.Drawing.Size(1200, 700)
        Me.Group_Database.ResumeLayout(False)
        Me.Group_Access.ResumeLayout(False)
        Me.Group_Export.ResumeLayout(False)
        Me.Group_Chart_Colors.ResumeLayout(False)
        Me.Group_Language.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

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
