' Builds the detail view for one target set, with a summary page and one tab per process colour
' (C, M, Y, K). On load it shows a loading form over Main and fills the colour, measurement,
' calibration and history tables from JSON through Load_Json_to_datatables. It returns to the
' dashboard if that load fails or if any measurement row's YM_REL falls outside -50..50. Otherwise
' it translates the labels and writes the target and measured LAB values. It binds grids and chart
' series only for colours whose Public_*_exists flags are set, styles all eight charts, and
' computes calibration curves from either a linear start or the newest history export. All data
' flows through shared globals (Main, the Public_* values, the tabela_* tables), so the tables
' must be loaded before they are validated, bound or charted.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Telerik.WinControls.Data
Imports System.Drawing.Printing
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations

Partial Public Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Load handler that runs the whole setup in a fixed order: load data, validate it, fill
    ''' labels, add series, style charts, then compute curves. Each early exit closes the loading
    ''' form before returning, so it never stays over Main after a redirect to the dashboard.
    ''' </summary>
    Private Sub TargetSetDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Tells Main which help topic applies while this view is open.
        Main.help_current = "job_view"
        label_version.Text = Main.versao_text
        ' Me.Parent must already be assigned when Load fires, because its size is read here to
        ' make the control fill its host.
        Me.Size = Me.Parent.Size
        Dim load_page As New loading
        load_page.Size = Main.Size
        ' StartPosition must be Manual, or DesktopLocation and Bounds would be overridden when the
        ' form is shown; the next lines place the loading form exactly over Main.
        load_page.StartPosition = FormStartPosition.Manual
        load_page.DesktopLocation = Main.DesktopLocation
        load_page.Bounds = Main.Bounds
        load_page.Show()
        ' This picks the previous calibration using whatever tabela_history_list held before
        ' Load_Json_to_datatables runs. The same choice is made again after loading, and that
        ' later result drives the curve calculation.
        If tabela_history_list.Rows.Count > 0 Then
            Calibration_Old_Tipo = "last_updated"
            Calibration_Old_Nome = translation.trans("last_updated")
            ' Row 0 of the history list is taken as the previous calibration, and its export_ID
            ' and timestamp_export are reused for the summary label.
            Calibration_Old_ID = tabela_history_list.Rows(0).Item("export_ID")
            label_Sum_Old_Curve.Text = Calibration_Old_Nome & " (" & tabela_history_list.Rows(0).Item("timestamp_export") & ")"
        Else
            Calibration_Old_Tipo = "linear"
            Calibration_Old_Nome = translation.trans("linear")
            Calibration_Old_ID = ""
        End If
        ' Fills every table passed in, including tabela_history_list, and returns "ok" on success
        ' or a message that is forwarded to the dashboard.
        Dim resposta_carr = Load_Json_to_datatables(tabela_C, tabela_M, tabela_Y, tabela_K, tabela_C_only_mesures, tabela_M_only_mesures, tabela_Y_only_mesures, tabela_K_only_mesures, tabela_calibracao_manual, tabela_calibracao_history, tabela_history_list, Me)
        ' This parses as (resposta_carr = "ok") = False, so any result other than exactly "ok"
        ' leaves the view. For example, an error text goes to ir_para_dashboard and the loading
        ' form is closed.
        If resposta_carr = "ok" = False Then
            Main.ir_para_dashboard(resposta_carr)
            load_page.Close()
            Exit Sub
        End If
        ' Validar measurements data e não aceitar valores inválidos
        For Each row As DataRow In tabela_C_only_mesures.Rows
            ' Accepts YM_REL from -50 to 50 inclusive, so 50 passes while 50.1 or -50.5 aborts. A
            ' single bad row in any colour stops the whole view from opening.
            If row.Item("YM_REL") > 50 Or row.Item("YM_REL") < -50 Then
                Main.ir_para_dashboard(translation.trans("error_invalid_measurements_data"))
                load_page.Close()
                Exit Sub
            End If
        Next
        ' Same bound for magenta. The checks run in C, M, Y, K order, and the first table that
        ' contains a bad row ends the load.
        For Each row As DataRow In tabela_M_only_mesures.Rows
            If row.Item("YM_REL") > 50 Or row.Item("YM_REL") < -50 Then
                Main.ir_para_dashboard(translation.trans("error_invalid_measurements_data"))
                load_page.Close()
                Exit Sub
            End If
        Next
        For Each row As DataRow In tabela_Y_only_mesures.Rows
            If row.Item("YM_REL") > 50 Or row.Item("YM_REL") < -50 Then
                Main.ir_para_dashboard(translation.trans("error_invalid_measurements_data"))
                load_page.Close()
                Exit Sub
            End If
        Next
        For Each row As DataRow In tabela_K_only_mesures.Rows
            If row.Item("YM_REL") > 50 Or row.Item("YM_REL") < -50 Then
                Main.ir_para_dashboard(translation.trans("error_invalid_measurements_data"))
                load_page.Close()
                Exit Sub
            End If
        Next
        label_machine.Text = translation.trans("machine")
        label_targetset.Text = translation.trans("targetset")
        ' Shows the machine value with its type in parentheses, for example "Press1 (Offset)" if
        ' those were the values.
        label_Machine_value.Text = Public_machine_value & " (" & Public_machineType.ToString & ")"
        label_Targetset_value.Text = Public_targetset & " - " & Public_screening & " - " & Public_Method_value
        ' Barra must be in backstage view mode. Otherwise TryCast yields Nothing and reading
        ' ItemContainer on the next line throws.
        Dim ViewElement As RadPageViewBackstageElement = TryCast(Barra.ViewElement, RadPageViewBackstageElement)
        Dim strip As StripViewItemLayout = ViewElement.ItemContainer.ItemLayout
        'Apenas nomes dos tabs
        For Each item As RadPageViewStripItem In strip.Children
            If item.Page.Name = "Summary" Then
                item.ForeColor = Color.Green
                item.Page.Text = translation.trans("summary")
            End If
            If item.Page.Name = "C" Then
                ' Tab text takes the colour of the stored cyan target through color_to_rgb; black
                ' uses plain gray on its tab but Color.Black on the summary labels.
                item.ForeColor = color_to_rgb(Public_cyan_target_rgb)
                item.Page.Text = translation.trans("cyan")
            End If
            If item.Page.Name = "M" Then
                item.ForeColor = color_to_rgb(Public_magenta_target_rgb)
                item.Page.Text = translation.trans("magenta")
            End If
            If item.Page.Name = "Y" Then
                item.ForeColor = color_to_rgb(Public_yellow_target_rgb)
                item.Page.Text = translation.trans("yellow")
            End If
            If item.Page.Name = "K" Then
                item.ForeColor = Color.Gray
                item.Page.Text = translation.trans("black")
            End If
        Next

        ' Nome das cores mais labels no chart
        label_Sum_C.ForeColor = color_to_rgb(Public_cyan_target_rgb)
        ' These summary labels and the chart titles below are coloured the same way as the tabs,
        ' so each colour reads consistently across pages.
        label_Sum_C.Text = translation.trans("cyan")
        label_Sum_M.ForeColor = color_to_rgb(Public_magenta_target_rgb)
        label_Sum_M.Text = translation.trans("magenta")
        label_Sum_Y.ForeColor = color_to_rgb(Public_yellow_target_rgb)
        label_Sum_Y.Text = translation.trans("yellow")
        label_Sum_K.ForeColor = Color.Black
        label_Sum_K.Text = translation.trans("black")

        label_Sum_ChartTit_C.ForeColor = color_to_rgb(Public_cyan_target_rgb)
        label_Sum_ChartTit_C.Text = translation.trans("cyan")
        label_Sum_ChartTit_M.ForeColor = color_to_rgb(Public_magenta_target_rgb)
        label_Sum_ChartTit_M.Text = translation.trans("magenta")
        label_Sum_ChartTit_Y.ForeColor = color_to_rgb(Public_yellow_target_rgb)
        label_Sum_ChartTit_Y.Text = translation.trans("yellow")
        label_Sum_ChartTit_K.ForeColor = Color.Black
        label_Sum_ChartTit_K.Text = translation.trans("black")

        ' Labels Density nos ichart da sum
        label_Sum_density.Text = translation.trans("density")

        'Label Measurement Legend Table
        label_measurement_C.Text = translation.trans("measurement")
        ' Each colour tab has its own legend labels, so every caption is translated four times,
        ' once for C, M, Y and K.
        label_target_C.Text = translation.trans("target")
        label_density_C.Text = translation.trans("density")
        label_date_C.Text = translation.trans("date")
        label_measurement_M.Text = translation.trans("measurement")
        label_target_M.Text = translation.trans("target")
        label_density_M.Text = translation.trans("density")
        label_date_M.Text = translation.trans("date")
        label_measurement_Y.Text = translation.trans("measurement")
        label_target_Y.Text = translation.trans("target")
        label_density_Y.Text = translation.trans("density")
        label_date_Y.Text = translation.trans("date")
        label_measurement_K.Text = translation.trans("measurement")
        label_target_K.Text = translation.trans("target")
        label_density_K.Text = translation.trans("density")
        label_date_K.Text = translation.trans("date")

        'Header Summary
        label_Sum_ImportedDate.Text = translation.trans("imported_date")
        ' Header captions of the summary page; btn_edit_old is the control beside
        ' label_Sum_Old_Curve.
        label_Sum_CurvesToCalibrate.Text = translation.trans("curves_to_calibrate")
        btn_edit_old.Text = translation.trans("edit")
        label_Sum_ChartViewOptions.Text = translation.trans("chart_view_options")

        '_______ Targets_C --> Caputar targets para as cores nas tabelas
        If Public_cyan_exists = True Then
            ' Each element of the target LAB array is read for one component: element 0 for l,
            ' element 1 for a, element 2 for b. The same value goes to the colour tab and to its
            ' summary copy.
            label_C_t_l.Text = Public_cyan_target_LAB(0).l
            label_C_t_a.Text = Public_cyan_target_LAB(1).a
            label_C_t_b.Text = Public_cyan_target_LAB(2).b
            label_C_t_l_Sum.Text = Public_cyan_target_LAB(0).l
            label_C_t_a_Sum.Text = Public_cyan_target_LAB(1).a
            label_C_t_b_Sum.Text = Public_cyan_target_LAB(2).b
        End If
        ' When a colour's flag is False, its target labels keep their designer text.
        If Public_magenta_exists = True Then
            label_M_t_l.Text = Public_magenta_target_LAB(0).l
            label_M_t_a.Text = Public_magenta_target_LAB(1).a
            label_M_t_b.Text = Public_magenta_target_LAB(2).b
            label_M_t_l_Sum.Text = Public_magenta_target_LAB(0).l
            label_M_t_a_Sum.Text = Public_magenta_target_LAB(1).a
            label_M_t_b_Sum.Text = Public_magenta_target_LAB(2).b
        End If
        If Public_yellow_exists = True Then
            label_Y_t_l.Text = Public_yellow_target_LAB(0).l
            label_Y_t_a.Text = Public_yellow_target_LAB(1).a
            label_Y_t_b.Text = Public_yellow_target_LAB(2).b
            label_Y_t_l_Sum.Text = Public_yellow_target_LAB(0).l
            label_Y_t_a_Sum.Text = Public_yellow_target_LAB(1).a
            label_Y_t_b_Sum.Text = Public_yellow_target_LAB(2).b
        End If
        If Public_black_exists = True Then
            label_K_t_l.Text = Public_black_target_LAB(0).l
            label_K_t_a.Text = Public_black_target_LAB(1).a
            label_K_t_b.Text = Public_black_target_LAB(2).b
            label_K_t_l_Sum.Text = Public_black_target_LAB(0).l
            label_K_t_a_Sum.Text = Public_black_target_LAB(1).a
            label_K_t_b_Sum.Text = Public_black_target_LAB(2).b
        End If

        '___CIYANNN
        If Public_cyan_M_exists = True Then
            ' Measured LAB, density and deltaE are written only when a measurement exists for
            ' cyan. This flag is separate from Public_cyan_exists, so a colour can have a target
            ' without a measurement.
            label_C_m_l.Text = Public_cyan_M_target_LAB(0).l
            label_C_m_a.Text = Public_cyan_M_target_LAB(1).a
            label_C_m_b.Text = Public_cyan_M_target_LAB(2).b
            label_C_m_density.Text = Public_cyan_M_density.ToString
            label_C_m_deltaE.Text = Public_cyan_M_deltaE.ToString
            label_C_m_l_Sum.Text = Public_cyan_M_target_LAB(0).l
            label_C_m_a_Sum.Text = Public_cyan_M_target_LAB(1).a
            label_C_m_b_Sum.Text = Public_cyan_M_target_LAB(2).b
            label_C_m_density_Sum.Text = Public_cyan_M_density.ToString
            label_C_m_deltaE_Sum.Text = Public_cyan_M_deltaE.ToString
        End If
        If Public_magenta_M_exists = True Then
            ' Magenta measurement values, mirrored onto the tab and the summary the same way as
            ' cyan.
            label_M_m_l.Text = Public_magenta_M_target_LAB(0).l
            label_M_m_a.Text = Public_magenta_M_target_LAB(1).a
            label_M_m_b.Text = Public_magenta_M_target_LAB(2).b
            label_M_m_density.Text = Public_magenta_M_density.ToString
            label_M_m_deltaE.Text = Public_magenta_M_deltaE.ToString
            label_M_m_l_Sum.Text = Public_magenta_M_target_LAB(0).l
            label_M_m_a_Sum.Text = Public_magenta_M_target_LAB(1).a
            label_M_m_b_Sum.Text = Public_magenta_M_target_LAB(2).b
            label_M_m_density_Sum.Text = Public_magenta_M_density.ToString
            label_M_m_deltaE_Sum.Text = Public_magenta_M_deltaE.ToString
        End If
        If Public_yellow_M_exists = True Then
            ' Yellow measurement values, mirrored onto the tab and the summary.
            label_Y_m_l.Text = Public_yellow_M_target_LAB(0).l
            label_Y_m_a.Text = Public_yellow_M_target_LAB(1).a
            label_Y_m_b.Text = Public_yellow_M_target_LAB(2).b
            label_Y_m_density.Text = Public_yellow_M_density.ToString
            label_Y_m_deltaE.Text = Public_yellow_M_deltaE.ToString
            label_Y_m_l_Sum.Text = Public_yellow_M_target_LAB(0).l
            label_Y_m_a_Sum.Text = Public_yellow_M_target_LAB(1).a
            label_Y_m_b_Sum.Text = Public_yellow_M_target_LAB(2).b
            label_Y_m_density_Sum.Text = Public_yellow_M_density.ToString
            label_Y_m_deltaE_Sum.Text = Public_yellow_M_deltaE.ToString
        End If
        If Public_black_M_exists = True Then
            ' Black measurement values, mirrored onto the tab and the summary.
            label_K_m_l.Text = Public_black_M_target_LAB(0).l
            label_K_m_a.Text = Public_black_M_target_LAB(1).a
            label_K_m_b.Text = Public_black_M_target_LAB(2).b
            label_K_m_density.Text = Public_black_M_density.ToString
            label_K_m_deltaE.Text = Public_black_M_deltaE.ToString
            label_K_m_l_Sum.Text = Public_black_M_target_LAB(0).l
            label_K_m_a_Sum.Text = Public_black_M_target_LAB(1).a
            label_K_m_b_Sum.Text = Public_black_M_target_LAB(2).b
            label_K_m_density_Sum.Text = Public_black_M_density.ToString
            label_K_m_deltaE_Sum.Text = Public_black_M_deltaE.ToString
        End If

        'Anexar as tabelas -- Gridview
        If Public_cyan_exists = True Then
            ' Grids are bound only for colours that exist; a missing colour leaves its grid
            ' without a data source.
            definir_caracteristicas_gridview(Grid_C, tabela_C)
        End If
        If Public_magenta_exists = True Then
            definir_caracteristicas_gridview(Grid_M, tabela_M)
        End If
        If Public_yellow_exists = True Then
            definir_caracteristicas_gridview(Grid_Y, tabela_Y)
        End If
        If Public_black_exists = True Then
            definir_caracteristicas_gridview(Grid_K, tabela_K)
        End If

        'Anexar as series de valores e definir as suas propriedades -- Charts

        If Public_cyan_exists = True Then
            'Target / Dummy / Zero / TargetTolUp / TargetTolDown
            inserir_serie_grafico(Grafico_C, "Target", tabela_C, Nothing)
            ' Reference series (Target, Dummy, Zero and the two tolerance lines) all read from
            ' tabela_C and pass Nothing as the colour argument. Only Measurements series pass a
            ' target RGB.
            inserir_serie_grafico(Grafico_C, "Dummy", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_C, "Zero", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_C, "TargetTolUp", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_C, "TargetTolDown", tabela_C, Nothing)
            ' The collapsible panel headers are translated only for colours that exist; the hidden
            ' branch below never sets them.
            RadCollapsiblePanel_Chart_C.HeaderText = translation.trans("chart_view_options")
            RadCollapsiblePanel_Table_C.HeaderText = translation.trans("table_view_options")
            ' The chart option list gets the colour's target RGB, while the table option list gets
            ' Nothing.
            definir_caracteristicas_chart_list_view(ListBox_Chart_C, Public_cyan_target_rgb)
            definir_caracteristicas_chart_list_view(ListBox_Table_C, Nothing)
            'Sum_c
            inserir_serie_grafico(Grafico_SUM_C, "Target", tabela_C, Nothing)
            ' The summary chart for cyan receives the same five reference series, so the tab chart
            ' and the summary chart stay in step.
            inserir_serie_grafico(Grafico_SUM_C, "Dummy", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_SUM_C, "Zero", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_SUM_C, "TargetTolUp", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_SUM_C, "TargetTolDown", tabela_C, Nothing)
        Else
            ' For a missing colour only the chart option panel is hidden; the table option panel
            ' keeps its default state.
            RadCollapsiblePanel_Chart_C.Visible = False
        End If
        If Public_magenta_exists = True Then
            'Target / Dummy / Zero / TargetTolUp / TargetTolDown
            inserir_serie_grafico(Grafico_M, "Target", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_M, "Dummy", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_M, "Zero", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_M, "TargetTolUp", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_M, "TargetTolDown", tabela_M, Nothing)
            RadCollapsiblePanel_Chart_M.HeaderText = translation.trans("chart_view_options")
            RadCollapsiblePanel_Table_M.HeaderText = translation.trans("table_view_options")
            definir_caracteristicas_chart_list_view(ListBox_Chart_M, Public_magenta_target_rgb)
            definir_caracteristicas_chart_list_view(ListBox_Table_M, Nothing)
            'Sum_m
            inserir_serie_grafico(Grafico_SUM_M, "Target", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_SUM_M, "Dummy", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_SUM_M, "Zero", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_SUM_M, "TargetTolUp", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_SUM_M, "TargetTolDown", tabela_M, Nothing)
        Else
            RadCollapsiblePanel_Chart_M.Visible = False
        End If
        If Public_yellow_exists = True Then
            'Target / Dummy / Zero / TargetTolUp / TargetTolDown
            inserir_serie_grafico(Grafico_Y, "Target", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_Y, "Dummy", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_Y, "Zero", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_Y, "TargetTolUp", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_Y, "TargetTolDown", tabela_Y, Nothing)
            RadCollapsiblePanel_Chart_Y.HeaderText = translation.trans("chart_view_options")
            RadCollapsiblePanel_Table_Y.HeaderText = translation.trans("table_view_options")
            definir_caracteristicas_chart_list_view(ListBox_Chart_Y, Public_yellow_target_rgb)
            definir_caracteristicas_chart_list_view(ListBox_Table_Y, Nothing)
            'Sum_Y
            inserir_serie_grafico(Grafico_SUM_Y, "Target", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_SUM_Y, "Dummy", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_SUM_Y, "Zero", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_SUM_Y, "TargetTolUp", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_SUM_Y, "TargetTolDown", tabela_Y, Nothing)
        Else
            RadCollapsiblePanel_Chart_Y.Visible = False
        End If
        If Public_black_exists = True Then
            'Target / Dummy / Zero / TargetTolUp / TargetTolDown
            inserir_serie_grafico(Grafico_K, "Target", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_K, "Dummy", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_K, "Zero", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_K, "TargetTolUp", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_K, "TargetTolDown", tabela_K, Nothing)
            RadCollapsiblePanel_Chart_K.HeaderText = translation.trans("chart_view_options")
            RadCollapsiblePanel_Table_K.HeaderText = translation.trans("table_view_options")
            definir_caracteristicas_chart_list_view(ListBox_Chart_K, Public_black_target_rgb)
            definir_caracteristicas_chart_list_view(ListBox_Table_K, Nothing)
            'Sum_K
            inserir_serie_grafico(Grafico_SUM_K, "Target", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_SUM_K, "Dummy", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_SUM_K, "Zero", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_SUM_K, "TargetTolUp", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_SUM_K, "TargetTolDown", tabela_K, Nothing)
        Else
            RadCollapsiblePanel_Chart_K.Visible = False
        End If
        ' The summary option list always uses the black target RGB, whether or not black exists.
        definir_caracteristicas_chart_list_view(ListBox_Chart_Sum, Public_black_target_rgb)

        ' Measurement series are added after every reference series. They therefore follow Target
        ' through TargetTolDown in each chart's series order, on both the tab chart and the
        ' summary chart.
        If Public_cyan_M_exists = True Then
            inserir_serie_grafico(Grafico_C, "Measurements", tabela_C, Public_cyan_target_rgb)
            ' CTP_IN and CTP_OUT are added only with a measurement, and they read from the same
            ' colour table as the other series.
            inserir_serie_grafico(Grafico_C, "CTP_IN", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_C, "CTP_OUT", tabela_C, Nothing)
            'Sum_c
            inserir_serie_grafico(Grafico_SUM_C, "Measurements", tabela_C, Public_cyan_target_rgb)
            inserir_serie_grafico(Grafico_SUM_C, "CTP_IN", tabela_C, Nothing)
            inserir_serie_grafico(Grafico_SUM_C, "CTP_OUT", tabela_C, Nothing)
        End If
        If Public_magenta_M_exists = True Then
            ' Magenta measurement series go to both charts, coloured with the magenta target RGB.
            inserir_serie_grafico(Grafico_M, "Measurements", tabela_M, Public_magenta_target_rgb)
            inserir_serie_grafico(Grafico_M, "CTP_IN", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_M, "CTP_OUT", tabela_M, Nothing)
            'Sum_m
            inserir_serie_grafico(Grafico_SUM_M, "Measurements", tabela_M, Public_magenta_target_rgb)
            inserir_serie_grafico(Grafico_SUM_M, "CTP_IN", tabela_M, Nothing)
            inserir_serie_grafico(Grafico_SUM_M, "CTP_OUT", tabela_M, Nothing)
        End If

        If Public_yellow_M_exists = True Then
            ' Yellow measurement series go to both charts, coloured with the yellow target RGB.
            inserir_serie_grafico(Grafico_Y, "Measurements", tabela_Y, Public_yellow_target_rgb)
            inserir_serie_grafico(Grafico_Y, "CTP_IN", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_Y, "CTP_OUT", tabela_Y, Nothing)
            'Sum_Y
            inserir_serie_grafico(Grafico_SUM_Y, "Measurements", tabela_Y, Public_yellow_target_rgb)
            inserir_serie_grafico(Grafico_SUM_Y, "CTP_IN", tabela_Y, Nothing)
            inserir_serie_grafico(Grafico_SUM_Y, "CTP_OUT", tabela_Y, Nothing)
        End If
        If Public_black_M_exists = True Then
            ' Black measurement series go to both charts, coloured with the black target RGB.
            inserir_serie_grafico(Grafico_K, "Measurements", tabela_K, Public_black_target_rgb)
            inserir_serie_grafico(Grafico_K, "CTP_IN", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_K, "CTP_OUT", tabela_K, Nothing)
            'Sum_K
            inserir_serie_grafico(Grafico_SUM_K, "Measurements", tabela_K, Public_black_target_rgb)
            inserir_serie_grafico(Grafico_SUM_K, "CTP_IN", tabela_K, Nothing)
            inserir_serie_grafico(Grafico_SUM_K, "CTP_OUT", tabela_K, Nothing)
        End If
        ' Styling runs after every series has been inserted, so it sees each chart's full series
        ' set. It is applied to all eight charts, including those of colours that do not exist.
        definir_caracteristicas_grafico(Grafico_C)
        definir_caracteristicas_grafico(Grafico_M)
        definir_caracteristicas_grafico(Grafico_Y)
        definir_caracteristicas_grafico(Grafico_K)
        'SUMMARY
        definir_caracteristicas_grafico(Grafico_SUM_C)
        definir_caracteristicas_grafico(Grafico_SUM_M)
        definir_caracteristicas_grafico(Grafico_SUM_Y)
        definir_caracteristicas_grafico(Grafico_SUM_K)

        ' Shows the measurement date held in Public_M_DateS on the summary page.
        label_Sum_Date.Text = Public_M_DateS

        ' Forces a layout pass on the newly filled controls before the slower curve calculation
        ' starts.
        Me.PerformLayout()
        ' Second choice of the previous calibration, now based on the history list freshly filled
        ' by Load_Json_to_datatables. This result decides which curve calculation runs below.
        If tabela_history_list.Rows.Count > 0 Then
            Calibration_Old_Tipo = "last_updated"
            Calibration_Old_Nome = translation.trans("last_updated")
            Calibration_Old_ID = tabela_history_list.Rows(0).Item("export_ID")
            label_Sum_Old_Curve.Text = Calibration_Old_Nome & " (" & tabela_history_list.Rows(0).Item("timestamp_export") & ")"
            ' Single quotes in the ID are doubled so the Select filter stays a valid string
            ' literal; for example, ab'c becomes export_ID = 'ab''c'. The ID comes from row 0 of
            ' this same table, so at least that row matches and result_row(0) exists.
            Dim result_row() As DataRow = tabela_history_list.Select("export_ID = '" & Replace(Calibration_Old_ID, "'", "''") & "'")
            Calibration_Old_Exported_Date = result_row(0).Item("timestamp_export")
        Else
            Calibration_Old_Tipo = "linear"
            Calibration_Old_Nome = translation.trans("linear")
            Calibration_Old_ID = ""
        End If
        ' Calibration_Old_Tipo was just set to either "linear" or "last_updated", so exactly one
        ' of the two branches runs.
        If Calibration_Old_Tipo = "linear" Then
            '____2______------ Calcular as calibrações Linear
            Call Calc_curve_Update_Linear(tabela_C, tabela_M, tabela_Y, tabela_K)
        ElseIf Calibration_Old_Tipo = "last_updated" Then
            ' Asks Read_Json for History_object entries tied to the chosen export ID. Each
            ' returned token is handled as one saved export below.
            Dim JObjects As IList(Of JToken) = Read_Json("History_object", "", "", 20, Calibration_Old_ID)
            Dim saved_exports As List(Of SavedDataFromDatabase) = New List(Of SavedDataFromDatabase)()
            ' Each token is turned back into a SavedDataFromDatabase through its JSON text.
            For Each JObj As JToken In JObjects
                ' Each token is turned back into a SavedDataFromDatabase through its JSON text.
                Dim saved_export As SavedDataFromDatabase = JsonConvert.DeserializeObject(Of SavedDataFromDatabase)(JObj.ToString)
                saved_exports.Add(saved_export)
            Next
            ' All tokens are deserialized first, and then every colour of every export is written
            ' in list order. If several exports are returned, their colour rows reach
            ' tabela_calibracao_history one after another.
            For Each saved_export As SavedDataFromDatabase In saved_exports
                For Each z In saved_export.colors
                    ' Writes each colour's calculated_calibration_new_absol curve into the history
                    ' calibration table, keyed by z.color.
                    calibration_new_history_curva_para_tabela(tabela_calibracao_history, z.color, z.calculated_calibration_new_absol)
                Next
            Next
            ' Runs only after the history table is filled, since the last-updated calculation
            ' reads tabela_calibracao_history.
            Call Calc_curve_Update_LastUpdated(tabela_C, tabela_M, tabela_Y, tabela_K, tabela_calibracao_history)
        End If
        ' Waits briefly before the loading form is closed; the unit of the argument is whatever
        ' wait uses.
        wait(10)
        ' Closes the loading form on the normal path, matching the closes on each early exit.
        load_page.Close()
    End Sub
End Class
