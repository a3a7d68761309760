' Shows or hides line series across eight charts based on checklist items, and keeps the five
' chart checklists in agreement. When an item is toggled, its tag and new state go to
' mostrar_esconder_colunas_grafico once for each chart. That function matches the tag to series by
' their ValueMember. The checklist of the current tab then serves as the source, and its check
' states are copied by tag onto the other lists. Tab changes also set a shared help context, and a
' wait helper blocks for a number of seconds while still pumping UI messages.
Imports System.Threading
Imports dataexport
Imports MathNet.Numerics.Differentiation
Imports System.Runtime.InteropServices.WindowsRuntime
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json

Partial Public Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Blocks the calling thread for about the given number of seconds while the form keeps
    ''' repainting and handling input. The loop bound is inclusive, so seconds = 2 gives count = 200
    ''' and 201 passes of 10 ms, about 2.01 s plus the time DoEvents spends. Zero still runs one
    ''' pass, and a negative value runs none.
    ''' </summary>
    Public Function wait(ByVal seconds As Integer) As Boolean
        Dim count As Integer = seconds * 100

        'Loop for n seconds
        For i As Integer = 0 To count
            Thread.Sleep(10) 'Sleep for 10 milliseconds
            ' DoEvents lets queued UI messages, including other event handlers, run here, so those
            ' handlers can execute in the middle of a wait.
            Application.DoEvents()
        Next
    End Function

    ''' <summary>
    ''' Picks the shared help context from the tab: the Summary tab maps to one topic, and every
    ''' other tab maps to the other.
    ''' </summary>
    Private Sub Barra_SelectedPageChanged(sender As Object, e As EventArgs) Handles Barra.SelectedPageChanged


        ' Assumes a page is selected. With none, reading Name throws.
        If Barra.SelectedPage.Name = "Summary" Then

            Main.help_current = "job_view"

        Else

            Main.help_current = "separation"

        End If


    End Sub


    ''' <summary>
    ''' Handles a check toggle in any of the five chart checklists. The toggled item's tag and state
    ''' decide which series to show or hide in all eight charts, both the per-ink charts and the sum
    ''' charts. After that, the list for the current tab is copied onto the other lists by tag, so
    ''' switching tabs shows the same choices.
    ''' </summary>
    Private Sub ListBox_Chart_SCMYK_ItemCheckedChanged(sender As Object, e As ListViewItemEventArgs) Handles ListBox_Chart_C.ItemCheckedChanged, ListBox_Chart_M.ItemCheckedChanged, ListBox_Chart_Y.ItemCheckedChanged, ListBox_Chart_K.ItemCheckedChanged, ListBox_Chart_Sum.ItemCheckedChanged

        ' The tab name picks the source list for syncing. A tab name other than C, M, Y, K or
        ' Summary skips both the visibility update and the sync, so only the refreshes run.
        Dim current_tab As String = Barra.SelectedPage.Name
        Dim item_checked As Boolean
        ' The tag names a group of series such as "target" or "tolerances", and the visibility
        ' function maps each tag to the ValueMember values it controls.
        Dim item_tag As String = e.Item.Tag

        ' Only ToggleState.On counts as checked, so an item in any other state hides its series.
        If e.Item.CheckState = Enumerations.ToggleState.On Then
            item_checked = True
        Else
            item_checked = False
        End If

        Grafico_C.Refresh()
        Grafico_M.Refresh()
        Grafico_Y.Refresh()
        Grafico_K.Refresh()

        Grafico_SUM_C.Refresh()
        Grafico_SUM_M.Refresh()
        Grafico_SUM_Y.Refresh()
        Grafico_SUM_K.Refresh()

        Select Case current_tab
            ' Every tab branch makes the same eight visibility calls. The branches differ only in
            ' which checklist is treated as the source when copying check states.
            Case "C"

                'Separação por C
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_K)

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_K)

                'Syncronize list box checks
                For Each item As ListViewDataItem In ListBox_Chart_C.Items
                    ' Each item of the source list is compared with every item of each other list.
                    ' With n items per list, this branch does about 4·n² comparisons, for example
                    ' 100 when each list holds 5 items.
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_M.Items
                        ' Only items with a matching tag and a different state are assigned, so
                        ' items that already agree are left alone. If a target list holds several
                        ' items with the same tag, all of them take the source state.
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Y.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_K.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Sum.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                Next

            ' Same sync as the C branch, with the M list as the source and the C, Y, K and Sum
            ' lists as targets.
            Case "M"

                'Separação por M
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_K)

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_K)

                'Syncronize list box checks
                For Each item As ListViewDataItem In ListBox_Chart_M.Items
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_C.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Y.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_K.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Sum.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                Next

            ' Same sync, with the Y list as the source and the C, M, K and Sum lists as targets.
            Case "Y"

                'Separação por Y
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_K)

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_K)

                'Syncronize list box checks


                For Each item As ListViewDataItem In ListBox_Chart_Y.Items
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_C.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_M.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_K.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Sum.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                Next

            ' Same sync, with the K list as the source and the C, M, Y and Sum lists as targets.
            Case "K"

                'Separação por K
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_K)

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_K)

                'Syncronize list box checks
                For Each item As ListViewDataItem In ListBox_Chart_K.Items
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_C.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_M.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Y.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Sum.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                Next


            ' On the Summary tab the Sum list is the source, and it is also compared with itself
            ' in the last inner loop. That self-pass only changes something when the list holds
            ' two items with the same tag but different states.
            Case "Summary"

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_K)

                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_C)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_M)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_Y)
                mostrar_esconder_colunas_grafico(item_tag, item_checked, Grafico_SUM_K)

                'Syncronize list box checks
                For Each item As ListViewDataItem In ListBox_Chart_Sum.Items
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_C.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_M.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Y.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_K.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                    ' Comparing the Sum list with itself makes each item match at least itself.
                    ' That match is then skipped because its state is equal.
                    For Each item_cmp As ListViewDataItem In ListBox_Chart_Sum.Items
                        If item_cmp.Tag = item.Tag And item_cmp.CheckState <> item.CheckState Then
                            item_cmp.CheckState = item.CheckState
                        End If
                    Next
                Next

        End Select

        ' Redraws all eight charts so the visibility changes and synced checks made above are
        ' shown together.
        Grafico_C.Refresh()
        Grafico_M.Refresh()
        Grafico_Y.Refresh()
        Grafico_K.Refresh()

        Grafico_SUM_C.Refresh()
        Grafico_SUM_M.Refresh()
        Grafico_SUM_Y.Refresh()
        Grafico_SUM_K.Refresh()
    End Sub



    '#######################################
    '################ Chart Properties ###################
    '#######################################

    Public Shared Function mostrar_esconder_colunas_grafico(tag As String, valor As Boolean, ByVal grafico As RadChartView) As Double

        ' Every entry in grafico.Series must be a LineSeries, because the typed loop variable
        ' forces a cast and any other series type throws InvalidCastException. Tags map to series
        ' as follows: "target" to YT_REL, "tolerances" to YTtolUp and YTtolDown, "measurements" to
        ' YM_REL, "cal_old" to YCTP_IN_REL and "cal_new" to YCTP_OUT_REL. Series with any other
        ' ValueMember, or tags outside this set, are left unchanged.
        For Each series_kv As LineSeries In grafico.Series

            ' The pairs are tested in order and at most one branch runs per series. Inside each
            ' branch, IsVisible is only assigned when it differs from valor, so a series already
            ' in the wanted state is not touched.
            If series_kv.ValueMember = "YT_REL" And tag = "target" Then

                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            ElseIf series_kv.ValueMember = "YTtolUp" And tag = "tolerances" Then

                ' The "tolerances" tag drives two series, this one and YTtolDown below, so one
                ' checklist item shows or hides both. For example, tolerances with valor False
                ' hides both when they are visible and leaves YT_REL as it is.
                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            ElseIf series_kv.ValueMember = "YTtolDown" And tag = "tolerances" Then

                ' Second half of the "tolerances" pair, with the same show and hide rule as
                ' YTtolUp above.
                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            ElseIf series_kv.ValueMember = "YM_REL" And tag = "measurements" Then

                ' The "measurements" tag controls only the YM_REL series.
                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            ElseIf series_kv.ValueMember = "YCTP_IN_REL" And tag = "cal_old" Then

                ' The "cal_old" tag controls only the YCTP_IN_REL series.
                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            ElseIf series_kv.ValueMember = "YCTP_OUT_REL" And tag = "cal_new" Then

                ' The "cal_new" tag controls only the YCTP_OUT_REL series.
                If series_kv.IsVisible And valor = False Then

                    series_kv.IsVisible = False

                ElseIf series_kv.IsVisible = False And valor = True Then

                    series_kv.IsVisible = True

                End If

            End If


        Next

    End Function

End Class
