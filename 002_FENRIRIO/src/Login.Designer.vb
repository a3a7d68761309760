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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panel_top = New Telerik.WinControls.UI.RadPanel()
        Me.Label_Top_Panel = New Telerik.WinControls.UI.RadLabel()
        Me.btn_close = New Telerik.WinControls.UI.RadButton()
        Me.top_linha = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel_central = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_central = New System.Windows.Forms.Panel()
        Me.txt_password = New Telerik.WinControls.UI.RadTextBox()
        Me.OK_Button = New Telerik.WinControls.UI.RadButton()
        Me.Cancel_Button = New Telerik.WinControls.UI.RadButton()
        Me.panel_top.SuspendLayout()
        Me.TableLayoutPanel_central.SuspendLayout()
        Me.Panel_central.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel_top
        '
        Me.panel_top.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panel_top.Controls.Add(Me.Label_Top_Panel)
        Me.panel_top.Controls.Add(Me.btn_close)
        Me.panel_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel_top.Name = "panel_top"
        Me.panel_top.Size = New System.Drawing.Size(400, 40)
        Me.panel_top.TabIndex = 0
        '
        'Label_Top_Panel
        '
        Me.Label_Top_Panel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Top_Panel.ForeColor = System.Drawing.Color.White
        Me.Label_Top_Panel.Location = New System.Drawing.Point(10, 10)
        Me.Label_Top_Panel.Name = "Label_Top_Panel"
        Me.Label_Top_Panel.TabIndex = 0
        Me.Label_Top_Panel.Text = "|"
        '
        'btn_close
        '
        Me.btn_close.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_close.Location = New System.Drawing.Point(362, 5)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(30, 30)
        Me.btn_close.TabIndex = 1
        Me.btn_close.TabStop = False
        Me.btn_close.Text = "X"
        '
        'top_linha
        '
        Me.top_linha.ColumnCount = 8
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.top_linha.Dock = System.Windows.Forms.DockStyle.Top
        Me.top_linha.Name = "top_linha"
        Me.top_linha.RowCount = 1
        Me.top_linha.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.top_linha.Size = New System.Drawing.Size(400, 6)
        Me.top_linha.TabIndex = 1
        '
        'TableLayoutPanel_central
        '
        Me.TableLayoutPanel_central.ColumnCount = 1
        Me.TableLayoutPanel_central.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_central.Controls.Add(Me.Panel_central, 0, 1)
        Me.TableLayoutPanel_central.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_central.Name = "TableLayoutPanel_central"
        Me.TableLayoutPanel_central.RowCount = 2
        Me.TableLayoutPanel_central.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel_central.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_central.TabIndex = 2
        '
        'Panel_central
        '
        Me.Panel_central.Controls.Add(Me.txt_password)
        Me.Panel_central.Controls.Add(Me.OK_Button)
        Me.Panel_central.Controls.Add(Me.Cancel_Button)
        Me.Panel_central.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_central.Name = "Panel_central"
        Me.Panel_central.TabIndex = 0
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(20, 20)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_password.Size = New System.Drawing.Size(350, 24)
        Me.txt_password.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(180, 60)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 30)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(280, 60)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 30)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'Login
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(400, 165)
        Me.Controls.Add(Me.TableLayoutPanel_central)
        Me.Controls.Add(Me.top_linha)
        Me.Controls.Add(Me.panel_top)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Login"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FENRIRIO"
        Me.panel_top.ResumeLayout(False)
        Me.TableLayoutPanel_central.ResumeLayout(False)
        Me.Panel_central.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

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
