Partial Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Barra = New Telerik.WinControls.UI.RadPageView()
        Me.Summary = New Telerik.WinControls.UI.RadPageViewPage()
        Me.sum_panel_graficos = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel_GRAFICOS = New System.Windows.Forms.TableLayoutPanel()
        Me.BOX_DUM_Graf_C = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_SUM_C = New Telerik.WinControls.UI.RadChartView()
        Me.label_Sum_ChartTit_C = New Telerik.WinControls.UI.RadLabel()
        Me.BOX_DUM_Graf_M = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_SUM_M = New Telerik.WinControls.UI.RadChartView()
        Me.label_Sum_ChartTit_M = New Telerik.WinControls.UI.RadLabel()
        Me.BOX_DUM_Graf_Y = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_SUM_Y = New Telerik.WinControls.UI.RadChartView()
        Me.label_Sum_ChartTit_Y = New Telerik.WinControls.UI.RadLabel()
        Me.BOX_DUM_Graf_K = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_SUM_K = New Telerik.WinControls.UI.RadChartView()
        Me.label_Sum_ChartTit_K = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.Panel_sum_chart_options = New System.Windows.Forms.Panel()
        Me.ListBox_Chart_Sum = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.label_Sum_ChartViewOptions = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.label_Sum_L = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_density = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_delta = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_density_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_deltaE_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_density_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_deltaE_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_density_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_deltaE_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_l_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_a_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_b_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_density_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_deltaE_Sum = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.label_Sum_ImportedDate = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_Date = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_CurvesToCalibrate = New Telerik.WinControls.UI.RadLabel()
        Me.label_Sum_Old_Curve = New Telerik.WinControls.UI.RadLabel()
        Me.btn_edit_old = New Telerik.WinControls.UI.RadButton()
        Me.btn_Export = New Telerik.WinControls.UI.RadButton()
        Me.C = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Box_Grafico_C = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_C = New Telerik.WinControls.UI.RadChartView()
        Me.Grid_C = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.label_density_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_delta_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_date_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_target_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_t_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_measurement_C = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_density = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_deltaE = New Telerik.WinControls.UI.RadLabel()
        Me.label_C_m_date = New Telerik.WinControls.UI.RadLabel()
        Me.TableLayoutPanel_options_C = New System.Windows.Forms.TableLayoutPanel()
        Me.RadCollapsiblePanel_Chart_C = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Chart_C = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadCollapsiblePanel_Table_C = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Table_C = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.M = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Box_Grafico_M = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_M = New Telerik.WinControls.UI.RadChartView()
        Me.Grid_M = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.label_density_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_delta_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_date_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_target_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_t_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_measurement_M = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_density = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_deltaE = New Telerik.WinControls.UI.RadLabel()
        Me.label_M_m_date = New Telerik.WinControls.UI.RadLabel()
        Me.TableLayoutPanel_options_M = New System.Windows.Forms.TableLayoutPanel()
        Me.RadCollapsiblePanel_Chart_M = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Chart_M = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadCollapsiblePanel_Table_M = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Table_M = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.Y = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Box_Grafico_Y = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_Y = New Telerik.WinControls.UI.RadChartView()
        Me.Grid_Y = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.label_density_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_delta_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_date_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_target_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_t_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_measurement_Y = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_density = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_deltaE = New Telerik.WinControls.UI.RadLabel()
        Me.label_Y_m_date = New Telerik.WinControls.UI.RadLabel()
        Me.TableLayoutPanel_options_Y = New System.Windows.Forms.TableLayoutPanel()
        Me.RadCollapsiblePanel_Chart_Y = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Chart_Y = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadCollapsiblePanel_Table_Y = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Table_Y = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.K = New Telerik.WinControls.UI.RadPageViewPage()
        Me.Box_Grafico_K = New Telerik.WinControls.UI.RadGroupBox()
        Me.Grafico_K = New Telerik.WinControls.UI.RadChartView()
        Me.Grid_K = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadLabel36 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel37 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel50 = New Telerik.WinControls.UI.RadLabel()
        Me.label_density_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_delta_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_date_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_target_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_t_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_measurement_K = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_l = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_a = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_b = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_density = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_deltaE = New Telerik.WinControls.UI.RadLabel()
        Me.label_K_m_date = New Telerik.WinControls.UI.RadLabel()
        Me.TableLayoutPanel_options_K = New System.Windows.Forms.TableLayoutPanel()
        Me.RadCollapsiblePanel_Chart_K = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Chart_K = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadCollapsiblePanel_Table_K = New Telerik.WinControls.UI.RadCollapsiblePanel()
        Me.ListBox_Table_K = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.label_machine = New Telerik.WinControls.UI.RadLabel()
        Me.label_Machine_value = New Telerik.WinControls.UI.RadLabel()
        Me.label_targetset = New Telerik.WinControls.UI.RadLabel()
        Me.label_Targetset_value = New Telerik.WinControls.UI.RadLabel()
        Me.label_version = New Telerik.WinControls.UI.RadLabel()
        Me.Barra.SuspendLayout()
        Me.Summary.SuspendLayout()
        Me.sum_panel_graficos.SuspendLayout()
        Me.TableLayoutPanel_GRAFICOS.SuspendLayout()
        Me.BOX_DUM_Graf_C.SuspendLayout()
        Me.BOX_DUM_Graf_M.SuspendLayout()
        Me.BOX_DUM_Graf_Y.SuspendLayout()
        Me.BOX_DUM_Graf_K.SuspendLayout()
        Me.RadGroupBox6.SuspendLayout()
        Me.Panel_sum_chart_options.SuspendLayout()
        Me.RadGroupBox3.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.RadGroupBox5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.C.SuspendLayout()
        Me.Box_Grafico_C.SuspendLayout()
        Me.RadGroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel_options_C.SuspendLayout()
        Me.RadCollapsiblePanel_Chart_C.SuspendLayout()
        Me.RadCollapsiblePanel_Table_C.SuspendLayout()
        Me.M.SuspendLayout()
        Me.Box_Grafico_M.SuspendLayout()
        Me.RadGroupBox4.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel_options_M.SuspendLayout()
        Me.RadCollapsiblePanel_Chart_M.SuspendLayout()
        Me.RadCollapsiblePanel_Table_M.SuspendLayout()
        Me.Y.SuspendLayout()
        Me.Box_Grafico_Y.SuspendLayout()
        Me.RadGroupBox7.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel_options_Y.SuspendLayout()
        Me.RadCollapsiblePanel_Chart_Y.SuspendLayout()
        Me.RadCollapsiblePanel_Table_Y.SuspendLayout()
        Me.K.SuspendLayout()
        Me.Box_Grafico_K.SuspendLayout()
        Me.RadGroupBox9.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel_options_K.SuspendLayout()
        Me.RadCollapsiblePanel_Chart_K.SuspendLayout()
        Me.RadCollapsiblePanel_Table_K.SuspendLayout()
        Me.RadGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Barra
        '
        Me.Barra.ViewMode = Telerik.WinControls.UI.PageViewMode.Backstage
        Me.Barra.Pages.Add(Me.Summary)
        Me.Barra.Pages.Add(Me.C)
        Me.Barra.Pages.Add(Me.M)
        Me.Barra.Pages.Add(Me.Y)
        Me.Barra.Pages.Add(Me.K)
        Me.Barra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Barra.Name = "Barra"
        Me.Barra.SelectedPage = Me.Summary
        Me.Barra.TabIndex = 0
        '
        'Summary
        '
        Me.Summary.Controls.Add(Me.sum_panel_graficos)
        Me.Summary.Controls.Add(Me.RadGroupBox6)
        Me.Summary.Controls.Add(Me.RadGroupBox3)
        Me.Summary.Controls.Add(Me.RadGroupBox5)
        Me.Summary.Name = "Summary"
        Me.Summary.TabIndex = 0
        Me.Summary.Text = "Summary"
        '
        'sum_panel_graficos
        '
        Me.sum_panel_graficos.Controls.Add(Me.TableLayoutPanel_GRAFICOS)
        Me.sum_panel_graficos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sum_panel_graficos.Name = "sum_panel_graficos"
        Me.sum_panel_graficos.TabIndex = 0
        '
        'TableLayoutPanel_GRAFICOS
        '
        Me.TableLayoutPanel_GRAFICOS.ColumnCount = 2
        Me.TableLayoutPanel_GRAFICOS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_GRAFICOS.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_GRAFICOS.Controls.Add(Me.BOX_DUM_Graf_C, 0, 0)
        Me.TableLayoutPanel_GRAFICOS.Controls.Add(Me.BOX_DUM_Graf_M, 1, 0)
        Me.TableLayoutPanel_GRAFICOS.Controls.Add(Me.BOX_DUM_Graf_Y, 0, 1)
        Me.TableLayoutPanel_GRAFICOS.Controls.Add(Me.BOX_DUM_Graf_K, 1, 1)
        Me.TableLayoutPanel_GRAFICOS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel_GRAFICOS.Name = "TableLayoutPanel_GRAFICOS"
        Me.TableLayoutPanel_GRAFICOS.RowCount = 2
        Me.TableLayoutPanel_GRAFICOS.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_GRAFICOS.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_GRAFICOS.TabIndex = 0
        '
        'BOX_DUM_Graf_C
        '
        Me.BOX_DUM_Graf_C.Controls.Add(Me.Grafico_SUM_C)
        Me.BOX_DUM_Graf_C.Controls.Add(Me.label_Sum_ChartTit_C)
        Me.BOX_DUM_Graf_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOX_DUM_Graf_C.Name = "BOX_DUM_Graf_C"
        Me.BOX_DUM_Graf_C.TabIndex = 0
        '
        'Grafico_SUM_C
        '
        Me.Grafico_SUM_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_SUM_C.Name = "Grafico_SUM_C"
        Me.Grafico_SUM_C.TabIndex = 0
        '
        'label_Sum_ChartTit_C
        '
        Me.label_Sum_ChartTit_C.Dock = System.Windows.Forms.DockStyle.Top
        Me.label_Sum_ChartTit_C.Name = "label_Sum_ChartTit_C"
        Me.label_Sum_ChartTit_C.Text = "Cyan"
        '
        'BOX_DUM_Graf_M
        '
        Me.BOX_DUM_Graf_M.Controls.Add(Me.Grafico_SUM_M)
        Me.BOX_DUM_Graf_M.Controls.Add(Me.label_Sum_ChartTit_M)
        Me.BOX_DUM_Graf_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOX_DUM_Graf_M.Name = "BOX_DUM_Graf_M"
        Me.BOX_DUM_Graf_M.TabIndex = 1
        '
        'Grafico_SUM_M
        '
        Me.Grafico_SUM_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_SUM_M.Name = "Grafico_SUM_M"
        Me.Grafico_SUM_M.TabIndex = 0
        '
        'label_Sum_ChartTit_M
        '
        Me.label_Sum_ChartTit_M.Dock = System.Windows.Forms.DockStyle.Top
        Me.label_Sum_ChartTit_M.Name = "label_Sum_ChartTit_M"
        Me.label_Sum_ChartTit_M.Text = "Magenta"
        '
        'BOX_DUM_Graf_Y
        '
        Me.BOX_DUM_Graf_Y.Controls.Add(Me.Grafico_SUM_Y)
        Me.BOX_DUM_Graf_Y.Controls.Add(Me.label_Sum_ChartTit_Y)
        Me.BOX_DUM_Graf_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOX_DUM_Graf_Y.Name = "BOX_DUM_Graf_Y"
        Me.BOX_DUM_Graf_Y.TabIndex = 2
        '
        'Grafico_SUM_Y
        '
        Me.Grafico_SUM_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_SUM_Y.Name = "Grafico_SUM_Y"
        Me.Grafico_SUM_Y.TabIndex = 0
        '
        'label_Sum_ChartTit_Y
        '
        Me.label_Sum_ChartTit_Y.Dock = System.Windows.Forms.DockStyle.Top
        Me.label_Sum_ChartTit_Y.Name = "label_Sum_ChartTit_Y"
        Me.label_Sum_ChartTit_Y.Text = "Yellow"
        '
        'BOX_DUM_Graf_K
        '
        Me.BOX_DUM_Graf_K.Controls.Add(Me.Grafico_SUM_K)
        Me.BOX_DUM_Graf_K.Controls.Add(Me.label_Sum_ChartTit_K)
        Me.BOX_DUM_Graf_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BOX_DUM_Graf_K.Name = "BOX_DUM_Graf_K"
        Me.BOX_DUM_Graf_K.TabIndex = 3
        '
        'Grafico_SUM_K
        '
        Me.Grafico_SUM_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_SUM_K.Name = "Grafico_SUM_K"
        Me.Grafico_SUM_K.TabIndex = 0
        '
        'label_Sum_ChartTit_K
        '
        Me.label_Sum_ChartTit_K.Dock = System.Windows.Forms.DockStyle.Top
        Me.label_Sum_ChartTit_K.Name = "label_Sum_ChartTit_K"
        Me.label_Sum_ChartTit_K.Text = "Black"
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.Controls.Add(Me.Panel_sum_chart_options)
        Me.RadGroupBox6.Controls.Add(Me.label_Sum_ChartViewOptions)
        Me.RadGroupBox6.Dock = System.Windows.Forms.DockStyle.Right
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(180, 600)
        Me.RadGroupBox6.TabIndex = 1
        '
        'Panel_sum_chart_options
        '
        Me.Panel_sum_chart_options.Controls.Add(Me.ListBox_Chart_Sum)
        Me.Panel_sum_chart_options.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_sum_chart_options.Name = "Panel_sum_chart_options"
        Me.Panel_sum_chart_options.TabIndex = 0
        '
        'ListBox_Chart_Sum
        '
        Me.ListBox_Chart_Sum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Chart_Sum.Name = "ListBox_Chart_Sum"
        Me.ListBox_Chart_Sum.TabIndex = 0
        Me.ListBox_Chart_Sum.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Tolerances") With {.Tag = "tolerances", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'label_Sum_ChartViewOptions
        '
        Me.label_Sum_ChartViewOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.label_Sum_ChartViewOptions.Name = "label_Sum_ChartViewOptions"
        Me.label_Sum_ChartViewOptions.Text = "Chart view options"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.Controls.Add(Me.TableLayoutPanel5)
        Me.RadGroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(340, 600)
        Me.RadGroupBox3.TabIndex = 2
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 6
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 55.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_L, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_a, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_b, 3, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_density, 4, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_delta, 5, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_C, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_t_l_Sum, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_t_a_Sum, 2, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_t_b_Sum, 3, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_m_l_Sum, 1, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_m_a_Sum, 2, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_m_b_Sum, 3, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_m_density_Sum, 4, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.label_C_m_deltaE_Sum, 5, 2)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_M, 0, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_t_l_Sum, 1, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_t_a_Sum, 2, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_t_b_Sum, 3, 3)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_m_l_Sum, 1, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_m_a_Sum, 2, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_m_b_Sum, 3, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_m_density_Sum, 4, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.label_M_m_deltaE_Sum, 5, 4)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_Y, 0, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_t_l_Sum, 1, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_t_a_Sum, 2, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_t_b_Sum, 3, 5)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_m_l_Sum, 1, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_m_a_Sum, 2, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_m_b_Sum, 3, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_m_density_Sum, 4, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Y_m_deltaE_Sum, 5, 6)
        Me.TableLayoutPanel5.Controls.Add(Me.label_Sum_K, 0, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_t_l_Sum, 1, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_t_a_Sum, 2, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_t_b_Sum, 3, 7)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_m_l_Sum, 1, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_m_a_Sum, 2, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_m_b_Sum, 3, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_m_density_Sum, 4, 8)
        Me.TableLayoutPanel5.Controls.Add(Me.label_K_m_deltaE_Sum, 5, 8)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 9
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(360, 200)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'label_Sum_L
        '
        Me.label_Sum_L.Name = "label_Sum_L"
        Me.label_Sum_L.Text = "L"
        '
        'label_Sum_a
        '
        Me.label_Sum_a.Name = "label_Sum_a"
        Me.label_Sum_a.Text = "a"
        '
        'label_Sum_b
        '
        Me.label_Sum_b.Name = "label_Sum_b"
        Me.label_Sum_b.Text = "b"
        '
        'label_Sum_density
        '
        Me.label_Sum_density.Name = "label_Sum_density"
        Me.label_Sum_density.Text = "Density"
        '
        'label_Sum_delta
        '
        Me.label_Sum_delta.Name = "label_Sum_delta"
        Me.label_Sum_delta.Text = "ΔE"
        '
        'label_Sum_C
        '
        Me.label_Sum_C.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Sum_C.Name = "label_Sum_C"
        Me.label_Sum_C.Text = "Cyan"
        Me.TableLayoutPanel5.SetRowSpan(Me.label_Sum_C, 2)
        '
        'label_C_t_l_Sum
        '
        Me.label_C_t_l_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_C_t_l_Sum.Name = "label_C_t_l_Sum"
        Me.label_C_t_l_Sum.Text = "-"
        '
        'label_C_t_a_Sum
        '
        Me.label_C_t_a_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_C_t_a_Sum.Name = "label_C_t_a_Sum"
        Me.label_C_t_a_Sum.Text = "-"
        '
        'label_C_t_b_Sum
        '
        Me.label_C_t_b_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_C_t_b_Sum.Name = "label_C_t_b_Sum"
        Me.label_C_t_b_Sum.Text = "-"
        '
        'label_C_m_l_Sum
        '
        Me.label_C_m_l_Sum.Name = "label_C_m_l_Sum"
        Me.label_C_m_l_Sum.Text = "-"
        '
        'label_C_m_a_Sum
        '
        Me.label_C_m_a_Sum.Name = "label_C_m_a_Sum"
        Me.label_C_m_a_Sum.Text = "-"
        '
        'label_C_m_b_Sum
        '
        Me.label_C_m_b_Sum.Name = "label_C_m_b_Sum"
        Me.label_C_m_b_Sum.Text = "-"
        '
        'label_C_m_density_Sum
        '
        Me.label_C_m_density_Sum.Name = "label_C_m_density_Sum"
        Me.label_C_m_density_Sum.Text = "-"
        '
        'label_C_m_deltaE_Sum
        '
        Me.label_C_m_deltaE_Sum.Name = "label_C_m_deltaE_Sum"
        Me.label_C_m_deltaE_Sum.Text = "-"
        '
        'label_Sum_M
        '
        Me.label_Sum_M.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Sum_M.Name = "label_Sum_M"
        Me.label_Sum_M.Text = "Magenta"
        Me.TableLayoutPanel5.SetRowSpan(Me.label_Sum_M, 2)
        '
        'label_M_t_l_Sum
        '
        Me.label_M_t_l_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_M_t_l_Sum.Name = "label_M_t_l_Sum"
        Me.label_M_t_l_Sum.Text = "-"
        '
        'label_M_t_a_Sum
        '
        Me.label_M_t_a_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_M_t_a_Sum.Name = "label_M_t_a_Sum"
        Me.label_M_t_a_Sum.Text = "-"
        '
        'label_M_t_b_Sum
        '
        Me.label_M_t_b_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_M_t_b_Sum.Name = "label_M_t_b_Sum"
        Me.label_M_t_b_Sum.Text = "-"
        '
        'label_M_m_l_Sum
        '
        Me.label_M_m_l_Sum.Name = "label_M_m_l_Sum"
        Me.label_M_m_l_Sum.Text = "-"
        '
        'label_M_m_a_Sum
        '
        Me.label_M_m_a_Sum.Name = "label_M_m_a_Sum"
        Me.label_M_m_a_Sum.Text = "-"
        '
        'label_M_m_b_Sum
        '
        Me.label_M_m_b_Sum.Name = "label_M_m_b_Sum"
        Me.label_M_m_b_Sum.Text = "-"
        '
        'label_M_m_density_Sum
        '
        Me.label_M_m_density_Sum.Name = "label_M_m_density_Sum"
        Me.label_M_m_density_Sum.Text = "-"
        '
        'label_M_m_deltaE_Sum
        '
        Me.label_M_m_deltaE_Sum.Name = "label_M_m_deltaE_Sum"
        Me.label_M_m_deltaE_Sum.Text = "-"
        '
        'label_Sum_Y
        '
        Me.label_Sum_Y.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Sum_Y.Name = "label_Sum_Y"
        Me.label_Sum_Y.Text = "Yellow"
        Me.TableLayoutPanel5.SetRowSpan(Me.label_Sum_Y, 2)
        '
        'label_Y_t_l_Sum
        '
        Me.label_Y_t_l_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_Y_t_l_Sum.Name = "label_Y_t_l_Sum"
        Me.label_Y_t_l_Sum.Text = "-"
        '
        'label_Y_t_a_Sum
        '
        Me.label_Y_t_a_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_Y_t_a_Sum.Name = "label_Y_t_a_Sum"
        Me.label_Y_t_a_Sum.Text = "-"
        '
        'label_Y_t_b_Sum
        '
        Me.label_Y_t_b_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_Y_t_b_Sum.Name = "label_Y_t_b_Sum"
        Me.label_Y_t_b_Sum.Text = "-"
        '
        'label_Y_m_l_Sum
        '
        Me.label_Y_m_l_Sum.Name = "label_Y_m_l_Sum"
        Me.label_Y_m_l_Sum.Text = "-"
        '
        'label_Y_m_a_Sum
        '
        Me.label_Y_m_a_Sum.Name = "label_Y_m_a_Sum"
        Me.label_Y_m_a_Sum.Text = "-"
        '
        'label_Y_m_b_Sum
        '
        Me.label_Y_m_b_Sum.Name = "label_Y_m_b_Sum"
        Me.label_Y_m_b_Sum.Text = "-"
        '
        'label_Y_m_density_Sum
        '
        Me.label_Y_m_density_Sum.Name = "label_Y_m_density_Sum"
        Me.label_Y_m_density_Sum.Text = "-"
        '
        'label_Y_m_deltaE_Sum
        '
        Me.label_Y_m_deltaE_Sum.Name = "label_Y_m_deltaE_Sum"
        Me.label_Y_m_deltaE_Sum.Text = "-"
        '
        'label_Sum_K
        '
        Me.label_Sum_K.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Sum_K.Name = "label_Sum_K"
        Me.label_Sum_K.Text = "Black"
        Me.TableLayoutPanel5.SetRowSpan(Me.label_Sum_K, 2)
        '
        'label_K_t_l_Sum
        '
        Me.label_K_t_l_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_K_t_l_Sum.Name = "label_K_t_l_Sum"
        Me.label_K_t_l_Sum.Text = "-"
        '
        'label_K_t_a_Sum
        '
        Me.label_K_t_a_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_K_t_a_Sum.Name = "label_K_t_a_Sum"
        Me.label_K_t_a_Sum.Text = "-"
        '
        'label_K_t_b_Sum
        '
        Me.label_K_t_b_Sum.ForeColor = System.Drawing.Color.Gray
        Me.label_K_t_b_Sum.Name = "label_K_t_b_Sum"
        Me.label_K_t_b_Sum.Text = "-"
        '
        'label_K_m_l_Sum
        '
        Me.label_K_m_l_Sum.Name = "label_K_m_l_Sum"
        Me.label_K_m_l_Sum.Text = "-"
        '
        'label_K_m_a_Sum
        '
        Me.label_K_m_a_Sum.Name = "label_K_m_a_Sum"
        Me.label_K_m_a_Sum.Text = "-"
        '
        'label_K_m_b_Sum
        '
        Me.label_K_m_b_Sum.Name = "label_K_m_b_Sum"
        Me.label_K_m_b_Sum.Text = "-"
        '
        'label_K_m_density_Sum
        '
        Me.label_K_m_density_Sum.Name = "label_K_m_density_Sum"
        Me.label_K_m_density_Sum.Text = "-"
        '
        'label_K_m_deltaE_Sum
        '
        Me.label_K_m_deltaE_Sum.Name = "label_K_m_deltaE_Sum"
        Me.label_K_m_deltaE_Sum.Text = "-"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.Controls.Add(Me.TableLayoutPanel6)
        Me.RadGroupBox5.Controls.Add(Me.btn_Export)
        Me.RadGroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(1100, 80)
        Me.RadGroupBox5.TabIndex = 3
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.Controls.Add(Me.label_Sum_ImportedDate, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.label_Sum_Date, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.label_Sum_CurvesToCalibrate, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.label_Sum_Old_Curve, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.btn_edit_old, 2, 1)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'label_Sum_ImportedDate
        '
        Me.label_Sum_ImportedDate.Name = "label_Sum_ImportedDate"
        Me.label_Sum_ImportedDate.Text = "Imported date"
        '
        'label_Sum_Date
        '
        Me.label_Sum_Date.Name = "label_Sum_Date"
        Me.label_Sum_Date.Text = "-"
        '
        'label_Sum_CurvesToCalibrate
        '
        Me.label_Sum_CurvesToCalibrate.Name = "label_Sum_CurvesToCalibrate"
        Me.label_Sum_CurvesToCalibrate.Text = "Curves to calibrate"
        '
        'label_Sum_Old_Curve
        '
        Me.label_Sum_Old_Curve.Name = "label_Sum_Old_Curve"
        Me.label_Sum_Old_Curve.Text = "Linear"
        '
        'btn_edit_old
        '
        Me.btn_edit_old.Name = "btn_edit_old"
        Me.btn_edit_old.Size = New System.Drawing.Size(100, 26)
        Me.btn_edit_old.TabIndex = 4
        Me.btn_edit_old.Text = "Edit"
        '
        'btn_Export
        '
        Me.btn_Export.Dock = System.Windows.Forms.DockStyle.Right
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(140, 60)
        Me.btn_Export.TabIndex = 1
        Me.btn_Export.Text = "Export"
        '
        'C
        '
        Me.C.Controls.Add(Me.Box_Grafico_C)
        Me.C.Controls.Add(Me.Grid_C)
        Me.C.Controls.Add(Me.RadGroupBox2)
        Me.C.Controls.Add(Me.TableLayoutPanel_options_C)
        Me.C.Name = "C"
        Me.C.TabIndex = 1
        Me.C.Text = "Cyan"
        '
        'Box_Grafico_C
        '
        Me.Box_Grafico_C.Controls.Add(Me.Grafico_C)
        Me.Box_Grafico_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Box_Grafico_C.Name = "Box_Grafico_C"
        Me.Box_Grafico_C.TabIndex = 0
        '
        'Grafico_C
        '
        Me.Grafico_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_C.Name = "Grafico_C"
        Me.Grafico_C.TabIndex = 0
        '
        'Grid_C
        '
        Me.Grid_C.AllowAddNewRow = False
        Me.Grid_C.Dock = System.Windows.Forms.DockStyle.Left
        Me.Grid_C.Name = "Grid_C"
        Me.Grid_C.ReadOnly = True
        Me.Grid_C.Size = New System.Drawing.Size(400, 570)
        Me.Grid_C.TabIndex = 1
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.Controls.Add(Me.TableLayoutPanel1)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(700, 100)
        Me.RadGroupBox2.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RadLabel7, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RadLabel3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.RadLabel5, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.label_density_C, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.label_delta_C, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.label_date_C, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.label_target_C, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_t_l, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_t_a, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_t_b, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.label_measurement_C, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_l, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_a, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_b, 3, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_density, 4, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_deltaE, 5, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.label_C_m_date, 6, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'RadLabel7
        '
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Text = "L"
        '
        'RadLabel3
        '
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "a"
        '
        'RadLabel5
        '
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "b"
        '
        'label_density_C
        '
        Me.label_density_C.Name = "label_density_C"
        Me.label_density_C.Text = "Density"
        '
        'label_delta_C
        '
        Me.label_delta_C.Name = "label_delta_C"
        Me.label_delta_C.Text = "ΔE"
        '
        'label_date_C
        '
        Me.label_date_C.Name = "label_date_C"
        Me.label_date_C.Text = "Date"
        '
        'label_target_C
        '
        Me.label_target_C.Name = "label_target_C"
        Me.label_target_C.Text = "Target"
        '
        'label_C_t_l
        '
        Me.label_C_t_l.Name = "label_C_t_l"
        Me.label_C_t_l.Text = "-"
        '
        'label_C_t_a
        '
        Me.label_C_t_a.Name = "label_C_t_a"
        Me.label_C_t_a.Text = "-"
        '
        'label_C_t_b
        '
        Me.label_C_t_b.Name = "label_C_t_b"
        Me.label_C_t_b.Text = "-"
        '
        'label_measurement_C
        '
        Me.label_measurement_C.Name = "label_measurement_C"
        Me.label_measurement_C.Text = "Measurement"
        '
        'label_C_m_l
        '
        Me.label_C_m_l.Name = "label_C_m_l"
        Me.label_C_m_l.Text = "-"
        '
        'label_C_m_a
        '
        Me.label_C_m_a.Name = "label_C_m_a"
        Me.label_C_m_a.Text = "-"
        '
        'label_C_m_b
        '
        Me.label_C_m_b.Name = "label_C_m_b"
        Me.label_C_m_b.Text = "-"
        '
        'label_C_m_density
        '
        Me.label_C_m_density.Name = "label_C_m_density"
        Me.label_C_m_density.Text = "-"
        '
        'label_C_m_deltaE
        '
        Me.label_C_m_deltaE.Name = "label_C_m_deltaE"
        Me.label_C_m_deltaE.Text = "-"
        '
        'label_C_m_date
        '
        Me.label_C_m_date.Name = "label_C_m_date"
        Me.label_C_m_date.Text = "-"
        '
        'TableLayoutPanel_options_C
        '
        Me.TableLayoutPanel_options_C.ColumnCount = 1
        Me.TableLayoutPanel_options_C.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_options_C.Controls.Add(Me.RadCollapsiblePanel_Chart_C, 0, 0)
        Me.TableLayoutPanel_options_C.Controls.Add(Me.RadCollapsiblePanel_Table_C, 0, 1)
        Me.TableLayoutPanel_options_C.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel_options_C.Name = "TableLayoutPanel_options_C"
        Me.TableLayoutPanel_options_C.RowCount = 2
        Me.TableLayoutPanel_options_C.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_C.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_C.Size = New System.Drawing.Size(200, 670)
        Me.TableLayoutPanel_options_C.TabIndex = 3
        '
        'RadCollapsiblePanel_Chart_C
        '
        Me.RadCollapsiblePanel_Chart_C.Controls.Add(Me.ListBox_Chart_C)
        Me.RadCollapsiblePanel_Chart_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Chart_C.HeaderText = "Chart view options"
        Me.RadCollapsiblePanel_Chart_C.Name = "RadCollapsiblePanel_Chart_C"
        Me.RadCollapsiblePanel_Chart_C.TabIndex = 0
        '
        'ListBox_Chart_C
        '
        Me.ListBox_Chart_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Chart_C.Name = "ListBox_Chart_C"
        Me.ListBox_Chart_C.TabIndex = 0
        Me.ListBox_Chart_C.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Tolerances") With {.Tag = "tolerances", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'RadCollapsiblePanel_Table_C
        '
        Me.RadCollapsiblePanel_Table_C.Controls.Add(Me.ListBox_Table_C)
        Me.RadCollapsiblePanel_Table_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Table_C.HeaderText = "Table view options"
        Me.RadCollapsiblePanel_Table_C.Name = "RadCollapsiblePanel_Table_C"
        Me.RadCollapsiblePanel_Table_C.TabIndex = 1
        '
        'ListBox_Table_C
        '
        Me.ListBox_Table_C.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Table_C.Name = "ListBox_Table_C"
        Me.ListBox_Table_C.TabIndex = 0
        Me.ListBox_Table_C.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'M
        '
        Me.M.Controls.Add(Me.Box_Grafico_M)
        Me.M.Controls.Add(Me.Grid_M)
        Me.M.Controls.Add(Me.RadGroupBox4)
        Me.M.Controls.Add(Me.TableLayoutPanel_options_M)
        Me.M.Name = "M"
        Me.M.TabIndex = 2
        Me.M.Text = "Magenta"
        '
        'Box_Grafico_M
        '
        Me.Box_Grafico_M.Controls.Add(Me.Grafico_M)
        Me.Box_Grafico_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Box_Grafico_M.Name = "Box_Grafico_M"
        Me.Box_Grafico_M.TabIndex = 0
        '
        'Grafico_M
        '
        Me.Grafico_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_M.Name = "Grafico_M"
        Me.Grafico_M.TabIndex = 0
        '
        'Grid_M
        '
        Me.Grid_M.AllowAddNewRow = False
        Me.Grid_M.Dock = System.Windows.Forms.DockStyle.Left
        Me.Grid_M.Name = "Grid_M"
        Me.Grid_M.ReadOnly = True
        Me.Grid_M.Size = New System.Drawing.Size(400, 570)
        Me.Grid_M.TabIndex = 1
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.Controls.Add(Me.TableLayoutPanel2)
        Me.RadGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(700, 100)
        Me.RadGroupBox4.TabIndex = 2
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 7
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.RadLabel10, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.RadLabel11, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.RadLabel25, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.label_density_M, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.label_delta_M, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.label_date_M, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.label_target_M, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_t_l, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_t_a, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_t_b, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.label_measurement_M, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_l, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_a, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_b, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_density, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_deltaE, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.label_M_m_date, 6, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'RadLabel10
        '
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Text = "L"
        '
        'RadLabel11
        '
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Text = "a"
        '
        'RadLabel25
        '
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Text = "b"
        '
        'label_density_M
        '
        Me.label_density_M.Name = "label_density_M"
        Me.label_density_M.Text = "Density"
        '
        'label_delta_M
        '
        Me.label_delta_M.Name = "label_delta_M"
        Me.label_delta_M.Text = "ΔE"
        '
        'label_date_M
        '
        Me.label_date_M.Name = "label_date_M"
        Me.label_date_M.Text = "Date"
        '
        'label_target_M
        '
        Me.label_target_M.Name = "label_target_M"
        Me.label_target_M.Text = "Target"
        '
        'label_M_t_l
        '
        Me.label_M_t_l.Name = "label_M_t_l"
        Me.label_M_t_l.Text = "-"
        '
        'label_M_t_a
        '
        Me.label_M_t_a.Name = "label_M_t_a"
        Me.label_M_t_a.Text = "-"
        '
        'label_M_t_b
        '
        Me.label_M_t_b.Name = "label_M_t_b"
        Me.label_M_t_b.Text = "-"
        '
        'label_measurement_M
        '
        Me.label_measurement_M.Name = "label_measurement_M"
        Me.label_measurement_M.Text = "Measurement"
        '
        'label_M_m_l
        '
        Me.label_M_m_l.Name = "label_M_m_l"
        Me.label_M_m_l.Text = "-"
        '
        'label_M_m_a
        '
        Me.label_M_m_a.Name = "label_M_m_a"
        Me.label_M_m_a.Text = "-"
        '
        'label_M_m_b
        '
        Me.label_M_m_b.Name = "label_M_m_b"
        Me.label_M_m_b.Text = "-"
        '
        'label_M_m_density
        '
        Me.label_M_m_density.Name = "label_M_m_density"
        Me.label_M_m_density.Text = "-"
        '
        'label_M_m_deltaE
        '
        Me.label_M_m_deltaE.Name = "label_M_m_deltaE"
        Me.label_M_m_deltaE.Text = "-"
        '
        'label_M_m_date
        '
        Me.label_M_m_date.Name = "label_M_m_date"
        Me.label_M_m_date.Text = "-"
        '
        'TableLayoutPanel_options_M
        '
        Me.TableLayoutPanel_options_M.ColumnCount = 1
        Me.TableLayoutPanel_options_M.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_options_M.Controls.Add(Me.RadCollapsiblePanel_Chart_M, 0, 0)
        Me.TableLayoutPanel_options_M.Controls.Add(Me.RadCollapsiblePanel_Table_M, 0, 1)
        Me.TableLayoutPanel_options_M.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel_options_M.Name = "TableLayoutPanel_options_M"
        Me.TableLayoutPanel_options_M.RowCount = 2
        Me.TableLayoutPanel_options_M.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_M.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_M.Size = New System.Drawing.Size(200, 670)
        Me.TableLayoutPanel_options_M.TabIndex = 3
        '
        'RadCollapsiblePanel_Chart_M
        '
        Me.RadCollapsiblePanel_Chart_M.Controls.Add(Me.ListBox_Chart_M)
        Me.RadCollapsiblePanel_Chart_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Chart_M.HeaderText = "Chart view options"
        Me.RadCollapsiblePanel_Chart_M.Name = "RadCollapsiblePanel_Chart_M"
        Me.RadCollapsiblePanel_Chart_M.TabIndex = 0
        '
        'ListBox_Chart_M
        '
        Me.ListBox_Chart_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Chart_M.Name = "ListBox_Chart_M"
        Me.ListBox_Chart_M.TabIndex = 0
        Me.ListBox_Chart_M.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Tolerances") With {.Tag = "tolerances", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'RadCollapsiblePanel_Table_M
        '
        Me.RadCollapsiblePanel_Table_M.Controls.Add(Me.ListBox_Table_M)
        Me.RadCollapsiblePanel_Table_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Table_M.HeaderText = "Table view options"
        Me.RadCollapsiblePanel_Table_M.Name = "RadCollapsiblePanel_Table_M"
        Me.RadCollapsiblePanel_Table_M.TabIndex = 1
        '
        'ListBox_Table_M
        '
        Me.ListBox_Table_M.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Table_M.Name = "ListBox_Table_M"
        Me.ListBox_Table_M.TabIndex = 0
        Me.ListBox_Table_M.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'Y
        '
        Me.Y.Controls.Add(Me.Box_Grafico_Y)
        Me.Y.Controls.Add(Me.Grid_Y)
        Me.Y.Controls.Add(Me.RadGroupBox7)
        Me.Y.Controls.Add(Me.TableLayoutPanel_options_Y)
        Me.Y.Name = "Y"
        Me.Y.TabIndex = 3
        Me.Y.Text = "Yellow"
        '
        'Box_Grafico_Y
        '
        Me.Box_Grafico_Y.Controls.Add(Me.Grafico_Y)
        Me.Box_Grafico_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Box_Grafico_Y.Name = "Box_Grafico_Y"
        Me.Box_Grafico_Y.TabIndex = 0
        '
        'Grafico_Y
        '
        Me.Grafico_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_Y.Name = "Grafico_Y"
        Me.Grafico_Y.TabIndex = 0
        '
        'Grid_Y
        '
        Me.Grid_Y.AllowAddNewRow = False
        Me.Grid_Y.Dock = System.Windows.Forms.DockStyle.Left
        Me.Grid_Y.Name = "Grid_Y"
        Me.Grid_Y.ReadOnly = True
        Me.Grid_Y.Size = New System.Drawing.Size(400, 570)
        Me.Grid_Y.TabIndex = 1
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.Controls.Add(Me.TableLayoutPanel3)
        Me.RadGroupBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(700, 100)
        Me.RadGroupBox7.TabIndex = 2
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 7
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.RadLabel14, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RadLabel15, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.RadLabel33, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.label_density_Y, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.label_delta_Y, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.label_date_Y, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.label_target_Y, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_t_l, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_t_a, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_t_b, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.label_measurement_Y, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_l, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_a, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_b, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_density, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_deltaE, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.label_Y_m_date, 6, 2)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'RadLabel14
        '
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Text = "L"
        '
        'RadLabel15
        '
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Text = "a"
        '
        'RadLabel33
        '
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Text = "b"
        '
        'label_density_Y
        '
        Me.label_density_Y.Name = "label_density_Y"
        Me.label_density_Y.Text = "Density"
        '
        'label_delta_Y
        '
        Me.label_delta_Y.Name = "label_delta_Y"
        Me.label_delta_Y.Text = "ΔE"
        '
        'label_date_Y
        '
        Me.label_date_Y.Name = "label_date_Y"
        Me.label_date_Y.Text = "Date"
        '
        'label_target_Y
        '
        Me.label_target_Y.Name = "label_target_Y"
        Me.label_target_Y.Text = "Target"
        '
        'label_Y_t_l
        '
        Me.label_Y_t_l.Name = "label_Y_t_l"
        Me.label_Y_t_l.Text = "-"
        '
        'label_Y_t_a
        '
        Me.label_Y_t_a.Name = "label_Y_t_a"
        Me.label_Y_t_a.Text = "-"
        '
        'label_Y_t_b
        '
        Me.label_Y_t_b.Name = "label_Y_t_b"
        Me.label_Y_t_b.Text = "-"
        '
        'label_measurement_Y
        '
        Me.label_measurement_Y.Name = "label_measurement_Y"
        Me.label_measurement_Y.Text = "Measurement"
        '
        'label_Y_m_l
        '
        Me.label_Y_m_l.Name = "label_Y_m_l"
        Me.label_Y_m_l.Text = "-"
        '
        'label_Y_m_a
        '
        Me.label_Y_m_a.Name = "label_Y_m_a"
        Me.label_Y_m_a.Text = "-"
        '
        'label_Y_m_b
        '
        Me.label_Y_m_b.Name = "label_Y_m_b"
        Me.label_Y_m_b.Text = "-"
        '
        'label_Y_m_density
        '
        Me.label_Y_m_density.Name = "label_Y_m_density"
        Me.label_Y_m_density.Text = "-"
        '
        'label_Y_m_deltaE
        '
        Me.label_Y_m_deltaE.Name = "label_Y_m_deltaE"
        Me.label_Y_m_deltaE.Text = "-"
        '
        'label_Y_m_date
        '
        Me.label_Y_m_date.Name = "label_Y_m_date"
        Me.label_Y_m_date.Text = "-"
        '
        'TableLayoutPanel_options_Y
        '
        Me.TableLayoutPanel_options_Y.ColumnCount = 1
        Me.TableLayoutPanel_options_Y.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_options_Y.Controls.Add(Me.RadCollapsiblePanel_Chart_Y, 0, 0)
        Me.TableLayoutPanel_options_Y.Controls.Add(Me.RadCollapsiblePanel_Table_Y, 0, 1)
        Me.TableLayoutPanel_options_Y.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel_options_Y.Name = "TableLayoutPanel_options_Y"
        Me.TableLayoutPanel_options_Y.RowCount = 2
        Me.TableLayoutPanel_options_Y.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_Y.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_Y.Size = New System.Drawing.Size(200, 670)
        Me.TableLayoutPanel_options_Y.TabIndex = 3
        '
        'RadCollapsiblePanel_Chart_Y
        '
        Me.RadCollapsiblePanel_Chart_Y.Controls.Add(Me.ListBox_Chart_Y)
        Me.RadCollapsiblePanel_Chart_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Chart_Y.HeaderText = "Chart view options"
        Me.RadCollapsiblePanel_Chart_Y.Name = "RadCollapsiblePanel_Chart_Y"
        Me.RadCollapsiblePanel_Chart_Y.TabIndex = 0
        '
        'ListBox_Chart_Y
        '
        Me.ListBox_Chart_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Chart_Y.Name = "ListBox_Chart_Y"
        Me.ListBox_Chart_Y.TabIndex = 0
        Me.ListBox_Chart_Y.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Tolerances") With {.Tag = "tolerances", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'RadCollapsiblePanel_Table_Y
        '
        Me.RadCollapsiblePanel_Table_Y.Controls.Add(Me.ListBox_Table_Y)
        Me.RadCollapsiblePanel_Table_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Table_Y.HeaderText = "Table view options"
        Me.RadCollapsiblePanel_Table_Y.Name = "RadCollapsiblePanel_Table_Y"
        Me.RadCollapsiblePanel_Table_Y.TabIndex = 1
        '
        'ListBox_Table_Y
        '
        Me.ListBox_Table_Y.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Table_Y.Name = "ListBox_Table_Y"
        Me.ListBox_Table_Y.TabIndex = 0
        Me.ListBox_Table_Y.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'K
        '
        Me.K.Controls.Add(Me.Box_Grafico_K)
        Me.K.Controls.Add(Me.Grid_K)
        Me.K.Controls.Add(Me.RadGroupBox9)
        Me.K.Controls.Add(Me.TableLayoutPanel_options_K)
        Me.K.Name = "K"
        Me.K.TabIndex = 4
        Me.K.Text = "Black"
        '
        'Box_Grafico_K
        '
        Me.Box_Grafico_K.Controls.Add(Me.Grafico_K)
        Me.Box_Grafico_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Box_Grafico_K.Name = "Box_Grafico_K"
        Me.Box_Grafico_K.TabIndex = 0
        '
        'Grafico_K
        '
        Me.Grafico_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grafico_K.Name = "Grafico_K"
        Me.Grafico_K.TabIndex = 0
        '
        'Grid_K
        '
        Me.Grid_K.AllowAddNewRow = False
        Me.Grid_K.Dock = System.Windows.Forms.DockStyle.Left
        Me.Grid_K.Name = "Grid_K"
        Me.Grid_K.ReadOnly = True
        Me.Grid_K.Size = New System.Drawing.Size(400, 570)
        Me.Grid_K.TabIndex = 1
        '
        'RadGroupBox9
        '
        Me.RadGroupBox9.Controls.Add(Me.TableLayoutPanel4)
        Me.RadGroupBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox9.Name = "RadGroupBox9"
        Me.RadGroupBox9.Size = New System.Drawing.Size(700, 100)
        Me.RadGroupBox9.TabIndex = 2
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 7
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.RadLabel36, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.RadLabel37, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.RadLabel50, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.label_density_K, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.label_delta_K, 5, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.label_date_K, 6, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.label_target_K, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_t_l, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_t_a, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_t_b, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.label_measurement_K, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_l, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_a, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_b, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_density, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_deltaE, 5, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.label_K_m_date, 6, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'RadLabel36
        '
        Me.RadLabel36.Name = "RadLabel36"
        Me.RadLabel36.Text = "L"
        '
        'RadLabel37
        '
        Me.RadLabel37.Name = "RadLabel37"
        Me.RadLabel37.Text = "a"
        '
        'RadLabel50
        '
        Me.RadLabel50.Name = "RadLabel50"
        Me.RadLabel50.Text = "b"
        '
        'label_density_K
        '
        Me.label_density_K.Name = "label_density_K"
        Me.label_density_K.Text = "Density"
        '
        'label_delta_K
        '
        Me.label_delta_K.Name = "label_delta_K"
        Me.label_delta_K.Text = "ΔE"
        '
        'label_date_K
        '
        Me.label_date_K.Name = "label_date_K"
        Me.label_date_K.Text = "Date"
        '
        'label_target_K
        '
        Me.label_target_K.Name = "label_target_K"
        Me.label_target_K.Text = "Target"
        '
        'label_K_t_l
        '
        Me.label_K_t_l.Name = "label_K_t_l"
        Me.label_K_t_l.Text = "-"
        '
        'label_K_t_a
        '
        Me.label_K_t_a.Name = "label_K_t_a"
        Me.label_K_t_a.Text = "-"
        '
        'label_K_t_b
        '
        Me.label_K_t_b.Name = "label_K_t_b"
        Me.label_K_t_b.Text = "-"
        '
        'label_measurement_K
        '
        Me.label_measurement_K.Name = "label_measurement_K"
        Me.label_measurement_K.Text = "Measurement"
        '
        'label_K_m_l
        '
        Me.label_K_m_l.Name = "label_K_m_l"
        Me.label_K_m_l.Text = "-"
        '
        'label_K_m_a
        '
        Me.label_K_m_a.Name = "label_K_m_a"
        Me.label_K_m_a.Text = "-"
        '
        'label_K_m_b
        '
        Me.label_K_m_b.Name = "label_K_m_b"
        Me.label_K_m_b.Text = "-"
        '
        'label_K_m_density
        '
        Me.label_K_m_density.Name = "label_K_m_density"
        Me.label_K_m_density.Text = "-"
        '
        'label_K_m_deltaE
        '
        Me.label_K_m_deltaE.Name = "label_K_m_deltaE"
        Me.label_K_m_deltaE.Text = "-"
        '
        'label_K_m_date
        '
        Me.label_K_m_date.Name = "label_K_m_date"
        Me.label_K_m_date.Text = "-"
        '
        'TableLayoutPanel_options_K
        '
        Me.TableLayoutPanel_options_K.ColumnCount = 1
        Me.TableLayoutPanel_options_K.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel_options_K.Controls.Add(Me.RadCollapsiblePanel_Chart_K, 0, 0)
        Me.TableLayoutPanel_options_K.Controls.Add(Me.RadCollapsiblePanel_Table_K, 0, 1)
        Me.TableLayoutPanel_options_K.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel_options_K.Name = "TableLayoutPanel_options_K"
        Me.TableLayoutPanel_options_K.RowCount = 2
        Me.TableLayoutPanel_options_K.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_K.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel_options_K.Size = New System.Drawing.Size(200, 670)
        Me.TableLayoutPanel_options_K.TabIndex = 3
        '
        'RadCollapsiblePanel_Chart_K
        '
        Me.RadCollapsiblePanel_Chart_K.Controls.Add(Me.ListBox_Chart_K)
        Me.RadCollapsiblePanel_Chart_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Chart_K.HeaderText = "Chart view options"
        Me.RadCollapsiblePanel_Chart_K.Name = "RadCollapsiblePanel_Chart_K"
        Me.RadCollapsiblePanel_Chart_K.TabIndex = 0
        '
        'ListBox_Chart_K
        '
        Me.ListBox_Chart_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Chart_K.Name = "ListBox_Chart_K"
        Me.ListBox_Chart_K.TabIndex = 0
        Me.ListBox_Chart_K.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Tolerances") With {.Tag = "tolerances", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'RadCollapsiblePanel_Table_K
        '
        Me.RadCollapsiblePanel_Table_K.Controls.Add(Me.ListBox_Table_K)
        Me.RadCollapsiblePanel_Table_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCollapsiblePanel_Table_K.HeaderText = "Table view options"
        Me.RadCollapsiblePanel_Table_K.Name = "RadCollapsiblePanel_Table_K"
        Me.RadCollapsiblePanel_Table_K.TabIndex = 1
        '
        'ListBox_Table_K
        '
        Me.ListBox_Table_K.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox_Table_K.Name = "ListBox_Table_K"
        Me.ListBox_Table_K.TabIndex = 0
        Me.ListBox_Table_K.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {New Telerik.WinControls.UI.ListViewDataItem("Target") With {.Tag = "target", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Measurements") With {.Tag = "measurements", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("Old calibration") With {.Tag = "cal_old", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On},
            New Telerik.WinControls.UI.ListViewDataItem("New calibration") With {.Tag = "cal_new", .CheckState = Telerik.WinControls.Enumerations.ToggleState.On}})
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.Controls.Add(Me.label_machine)
        Me.RadGroupBox1.Controls.Add(Me.label_Machine_value)
        Me.RadGroupBox1.Controls.Add(Me.label_targetset)
        Me.RadGroupBox1.Controls.Add(Me.label_Targetset_value)
        Me.RadGroupBox1.Controls.Add(Me.label_version)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(1250, 50)
        Me.RadGroupBox1.TabIndex = 1
        '
        'label_machine
        '
        Me.label_machine.Location = New System.Drawing.Point(10, 20)
        Me.label_machine.Name = "label_machine"
        Me.label_machine.Text = "Machine"
        '
        'label_Machine_value
        '
        Me.label_Machine_value.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Machine_value.Location = New System.Drawing.Point(100, 20)
        Me.label_Machine_value.Name = "label_Machine_value"
        Me.label_Machine_value.Text = "-"
        '
        'label_targetset
        '
        Me.label_targetset.Location = New System.Drawing.Point(450, 20)
        Me.label_targetset.Name = "label_targetset"
        Me.label_targetset.Text = "Target set"
        '
        'label_Targetset_value
        '
        Me.label_Targetset_value.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.label_Targetset_value.Location = New System.Drawing.Point(560, 20)
        Me.label_Targetset_value.Name = "label_Targetset_value"
        Me.label_Targetset_value.Text = "-"
        '
        'label_version
        '
        Me.label_version.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.label_version.Font = New System.Drawing.Font("Arial", 7.0!)
        Me.label_version.ForeColor = System.Drawing.Color.Gray
        Me.label_version.Location = New System.Drawing.Point(1120, 24)
        Me.label_version.Name = "label_version"
        '
        'TargetSetDet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Barra)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "TargetSetDet"
        Me.Size = New System.Drawing.Size(1250, 720)
        Me.Barra.ResumeLayout(False)
        Me.Summary.ResumeLayout(False)
        Me.sum_panel_graficos.ResumeLayout(False)
        Me.TableLayoutPanel_GRAFICOS.ResumeLayout(False)
        Me.BOX_DUM_Graf_C.ResumeLayout(False)
        Me.BOX_DUM_Graf_C.PerformLayout()
        Me.BOX_DUM_Graf_M.ResumeLayout(False)
        Me.BOX_DUM_Graf_M.PerformLayout()
        Me.BOX_DUM_Graf_Y.ResumeLayout(False)
        Me.BOX_DUM_Graf_Y.PerformLayout()
        Me.BOX_DUM_Graf_K.ResumeLayout(False)
        Me.BOX_DUM_Graf_K.PerformLayout()
        Me.RadGroupBox6.ResumeLayout(False)
        Me.RadGroupBox6.PerformLayout()
        Me.Panel_sum_chart_options.ResumeLayout(False)
        Me.RadGroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.C.ResumeLayout(False)
        Me.Box_Grafico_C.ResumeLayout(False)
        Me.RadGroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel_options_C.ResumeLayout(False)
        Me.RadCollapsiblePanel_Chart_C.ResumeLayout(False)
        Me.RadCollapsiblePanel_Table_C.ResumeLayout(False)
        Me.M.ResumeLayout(False)
        Me.Box_Grafico_M.ResumeLayout(False)
        Me.RadGroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.TableLayoutPanel_options_M.ResumeLayout(False)
        Me.RadCollapsiblePanel_Chart_M.ResumeLayout(False)
        Me.RadCollapsiblePanel_Table_M.ResumeLayout(False)
        Me.Y.ResumeLayout(False)
        Me.Box_Grafico_Y.ResumeLayout(False)
        Me.RadGroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.TableLayoutPanel_options_Y.ResumeLayout(False)
        Me.RadCollapsiblePanel_Chart_Y.ResumeLayout(False)
        Me.RadCollapsiblePanel_Table_Y.ResumeLayout(False)
        Me.K.ResumeLayout(False)
        Me.Box_Grafico_K.ResumeLayout(False)
        Me.RadGroupBox9.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel_options_K.ResumeLayout(False)
        Me.RadCollapsiblePanel_Chart_K.ResumeLayout(False)
        Me.RadCollapsiblePanel_Table_K.ResumeLayout(False)
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents label_Machine_value As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_machine As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Targetset_value As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_targetset As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Barra As Telerik.WinControls.UI.RadPageView
    Friend WithEvents Summary As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents C As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents M As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents Y As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents K As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents label_C_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Grid_C As Telerik.WinControls.UI.RadGridView
    Friend WithEvents label_date_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_date_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel33 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_date_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox9 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents RadLabel36 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel37 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_K As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_K As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_density As Telerik.WinControls.UI.RadLabel
End Class
