<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.panel_top = New Telerik.WinControls.UI.RadPanel()
        Me.Label_Top_Panel = New Telerik.WinControls.UI.RadLabel()
        Me.btn_reports = New Telerik.WinControls.UI.RadToggleButton()
        Me.btn_history = New Telerik.WinControls.UI.RadToggleButton()
        Me.btn_settings = New Telerik.WinControls.UI.RadButton()
        Me.Panel_central = New System.Windows.Forms.Panel()
        Me.panel_top.SuspendLayout()
        Me.SuspendLayout()
        '
        'panel_top
        '
        Me.panel_top.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.panel_top.Controls.Add(Me.Label_Top_Panel)
        Me.panel_top.Controls.Add(Me.btn_reports)
        Me.panel_top.Controls.Add(Me.btn_history)
        Me.panel_top.Controls.Add(Me.btn_settings)
        Me.panel_top.Dock = System.Windows.Forms.DockStyle.Top
        Me.panel_top.Name = "panel_top"
        Me.panel_top.Size = New System.Drawing.Size(1150, 48)
        Me.panel_top.TabIndex = 0
        '
        'Label_Top_Panel
        '
        Me.Label_Top_Panel.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label_Top_Panel.ForeColor = System.Drawing.Color.White
        Me.Label_Top_Panel.Location = New System.Drawing.Point(12, 12)
        Me.Label_Top_Panel.Name = "Label_Top_Panel"
        Me.Label_Top_Panel.TabIndex = 0
        Me.Label_Top_Panel.Text = "|"
        '
        'btn_reports
        '
        Me.btn_reports.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_reports.Location = New System.Drawing.Point(750, 8)
        Me.btn_reports.Name = "btn_reports"
        Me.btn_reports.Size = New System.Drawing.Size(120, 32)
        Me.btn_reports.TabIndex = 1
        Me.btn_reports.Text = "Dashboard"
        '
        'btn_history
        '
        Me.btn_history.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_history.Location = New System.Drawing.Point(880, 8)
        Me.btn_history.Name = "btn_history"
        Me.btn_history.Size = New System.Drawing.Size(120, 32)
        Me.btn_history.TabIndex = 2
        Me.btn_history.Text = "History"
        '
        'btn_settings
        '
        Me.btn_settings.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.btn_settings.Location = New System.Drawing.Point(1010, 8)
        Me.btn_settings.Name = "btn_settings"
        Me.btn_settings.Size = New System.Drawing.Size(120, 32)
        Me.btn_settings.TabIndex = 3
        Me.btn_settings.Text = "Settings"
        '
        'Panel_central
        '
        Me.Panel_central.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_central.Name = "Panel_central"
        Me.Panel_central.TabIndex = 1
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 720)
        Me.Controls.Add(Me.Panel_central)
        Me.Controls.Add(Me.panel_top)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FENRIRIO"
        Me.panel_top.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panel_top As Telerik.WinControls.UI.RadPanel
    Friend WithEvents Label_Top_Panel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btn_reports As Telerik.WinControls.UI.RadToggleButton
    Friend WithEvents btn_history As Telerik.WinControls.UI.RadToggleButton
    Friend WithEvents btn_settings As Telerik.WinControls.UI.RadButton
    Friend WithEvents Panel_central As System.Windows.Forms.Panel

End Class
