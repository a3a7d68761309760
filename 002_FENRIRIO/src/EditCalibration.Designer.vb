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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.panel_top = New Telerik.WinControls.UI.RadPanel()
        Me.Label_Top_Panel = New Telerik.WinControls.UI.RadLabel()
        Me.btn_close = New Telerik.WinControls.UI.RadButton()
        Me.top_linha = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel_central = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel_central = New System.Windows.Forms.Panel()
        Me.drop_tipo_calibracao = New Telerik.WinControls.UI.RadDropDownList()
        Me.OK_Button = New Telerik.WinControls.UI.RadButton()
        Me.Cancel_Button = New Telerik.WinControls.UI.RadButton()
        Me.Grid_Manual = New Telerik.WinControls.UI.RadGridView()
        Me.drop_historico = New Telerik.WinControls.UI.RadDropDownList()
        Me.Panel_dummy_para_history = New System.Windows.Forms.Panel()
        Me.Grid_Histórico = New Telerik.WinControls.UI.RadGridView()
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
        Me.panel_top.Size = New System.Drawing.Size(520, 40)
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
        Me.btn_close.Location = New System.Drawing.Point(482, 5)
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
        Me.top_linha.Size = New System.Drawing.Size(520, 6)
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
        Me.Panel_central.AutoScroll = True
        Me.Panel_central.Controls.Add(Me.drop_tipo_calibracao)
        Me.Panel_central.Controls.Add(Me.OK_Button)
        Me.Panel_central.Controls.Add(Me.Cancel_Button)
        Me.Panel_central.Controls.Add(Me.Grid_Manual)
        Me.Panel_central.Controls.Add(Me.drop_historico)
        Me.Panel_central.Controls.Add(Me.Panel_dummy_para_history)
        Me.Panel_central.Controls.Add(Me.Grid_Histórico)
        Me.Panel_central.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_central.Name = "Panel_central"
        Me.Panel_central.TabIndex = 0
        '
        'drop_tipo_calibracao
        '
        RadListDataItem1.Tag = "linear"
        RadListDataItem1.Text = "linear"
        RadListDataItem2.Tag = "manual"
        RadListDataItem2.Text = "manual"
        RadListDataItem3.Tag = "last_updated"
        RadListDataItem3.Text = "last_updated"
        RadListDataItem4.Tag = "history"
        RadListDataItem4.Text = "history"
        Me.drop_tipo_calibracao.Items.Add(RadListDataItem1)
        Me.drop_tipo_calibracao.Items.Add(RadListDataItem2)
        Me.drop_tipo_calibracao.Items.Add(RadListDataItem3)
        Me.drop_tipo_calibracao.Items.Add(RadListDataItem4)
        Me.drop_tipo_calibracao.Location = New System.Drawing.Point(12, 12)
        Me.drop_tipo_calibracao.Name = "drop_tipo_calibracao"
        Me.drop_tipo_calibracao.Size = New System.Drawing.Size(290, 26)
        Me.drop_tipo_calibracao.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(320, 10)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(85, 30)
        Me.OK_Button.TabIndex = 1
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(415, 10)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(85, 30)
        Me.Cancel_Button.TabIndex = 2
        Me.Cancel_Button.Text = "Cancel"
        '
        'Grid_Manual
        '
        Me.Grid_Manual.AllowAddNewRow = False
        Me.Grid_Manual.AllowDeleteRow = False
        Me.Grid_Manual.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.Grid_Manual.Location = New System.Drawing.Point(12, 52)
        Me.Grid_Manual.Name = "Grid_Manual"
        Me.Grid_Manual.ReadOnly = False
        Me.Grid_Manual.ShowGroupPanel = False
        Me.Grid_Manual.Size = New System.Drawing.Size(488, 390)
        Me.Grid_Manual.TabIndex = 3
        '
        'drop_historico
        '
        Me.drop_historico.Location = New System.Drawing.Point(12, 52)
        Me.drop_historico.Name = "drop_historico"
        Me.drop_historico.Size = New System.Drawing.Size(290, 26)
        Me.drop_historico.TabIndex = 4
        '
        'Panel_dummy_para_history
        '
        Me.Panel_dummy_para_history.Location = New System.Drawing.Point(12, 84)
        Me.Panel_dummy_para_history.Name = "Panel_dummy_para_history"
        Me.Panel_dummy_para_history.Size = New System.Drawing.Size(488, 8)
        Me.Panel_dummy_para_history.TabIndex = 5
        '
        'Grid_Histórico
        '
        Me.Grid_Histórico.AllowAddNewRow = False
        Me.Grid_Histórico.AllowDeleteRow = False
        Me.Grid_Histórico.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.Grid_Histórico.Location = New System.Drawing.Point(12, 96)
        Me.Grid_Histórico.Name = "Grid_Histórico"
        Me.Grid_Histórico.ReadOnly = True
        Me.Grid_Histórico.ShowGroupPanel = False
        Me.Grid_Histórico.Size = New System.Drawing.Size(488, 255)
        Me.Grid_Histórico.TabIndex = 6
        '
        'EditCalibration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 170)
        Me.Controls.Add(Me.TableLayoutPanel_central)
        Me.Controls.Add(Me.top_linha)
        Me.Controls.Add(Me.panel_top)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditCalibration"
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
    Friend WithEvents drop_tipo_calibracao As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Grid_Manual As Telerik.WinControls.UI.RadGridView
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents drop_historico As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Grid_Histórico As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Panel_dummy_para_history As Panel
End Class
