' Lets the user pick which data columns (target, measurements, old and new calibration) appear in
' the C, M, Y and K grids, re-edit the old calibration and recompute the curves, and export the
' result. The four check lists stay in step: a change on the visible page's list is applied to all
' four grids and copied to the other three lists by tag. The calibration and export code share
' Calibration_Old_Tipo, the tabela_C/M/Y/K tables and the Public_* press values. Export runs in a
' fixed order: check settings, confirm stale data, create the folder, write the file, save JSON to
' the database, then convert.
Option Explicit On
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Public Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' One handler serves all four lists, so whichever list raised the event, the source of truth
    ''' is the list on Barra's selected page.
    ''' </summary>
    Private Sub ListBox_Table_SCMYK_ItemCheckedChanged(ByVal sender As Object, ByVal e As ListViewItemEventArgs) Handles _
        ListBox_Table_C.ItemCheckedChanged, ListBox_Table_M.ItemCheckedChanged, ListBox_Table_Y.ItemCheckedChanged,
        ListBox_Table_K.ItemCheckedChanged

        ' The page name must be exactly "C", "M", "Y" or "K"; any other name matches no Case
        ' below, and nothing is changed.
        Dim page_Selected = Barra.SelectedPage.Name '"C, M, Y, K"
        Dim checkstate As Boolean
        If e.Item.CheckState = ToggleState.On Then
            checkstate = True
        Else
            checkstate = False
        End If
        ' The item's Tag names the column group, such as "target" or "cal_new", and is passed on
        ' to mostrar_esconder_colunas_tabela.
        Dim tag_name As String = e.Item.Tag
        Select Case page_Selected
            Case "C"
                ' All four grids get the same visibility change, whichever page is selected, so
                ' the separations always show the same columns.
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_C)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_M)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_Y)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_K)
                ' Each item of the source list is compared with every item of each other list, and
                ' items with equal Tag take the source's check state. The whole list is copied,
                ' not just the changed item.
                For Each item_C As ListViewDataItem In ListBox_Table_C.Items
                    For Each item As ListViewDataItem In ListBox_Table_M.Items
                        ' The inequality test stops an unchanged state from being assigned again.
                        If item.Tag = item_C.Tag And item.CheckState <> item_C.CheckState Then
                            item.CheckState = item_C.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_Y.Items
                        If item.Tag = item_C.Tag And item.CheckState <> item_C.CheckState Then
                            item.CheckState = item_C.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_K.Items
                        If item.Tag = item_C.Tag And item.CheckState <> item_C.CheckState Then
                            item.CheckState = item_C.CheckState
                        End If
                    Next

                Next

            Case "M"
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_C)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_M)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_Y)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_K)
                For Each item_M As ListViewDataItem In ListBox_Table_M.Items
                    For Each item As ListViewDataItem In ListBox_Table_C.Items
                        If item.Tag = item_M.Tag And item.CheckState <> item_M.CheckState Then
                            item.CheckState = item_M.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_Y.Items
                        If item.Tag = item_M.Tag And item.CheckState <> item_M.CheckState Then
                            item.CheckState = item_M.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_K.Items
                        If item.Tag = item_M.Tag And item.CheckState <> item_M.CheckState Then
                            item.CheckState = item_M.CheckState
                        End If
                    Next

                Next
            Case "Y"
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_C)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_M)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_Y)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_K)
                For Each item_Y As ListViewDataItem In ListBox_Table_Y.Items
                    For Each item As ListViewDataItem In ListBox_Table_C.Items
                        If item.Tag = item_Y.Tag And item.CheckState <> item_Y.CheckState Then
                            item.CheckState = item_Y.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_M.Items
                        If item.Tag = item_Y.Tag And item.CheckState <> item_Y.CheckState Then
                            item.CheckState = item_Y.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_K.Items
                        If item.Tag = item_Y.Tag And item.CheckState <> item_Y.CheckState Then
                            item.CheckState = item_Y.CheckState
                        End If
                    Next

                Next
            Case "K"
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_C)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_M)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_Y)
                mostrar_esconder_colunas_tabela(tag_name, checkstate, Grid_K)
                For Each item_K As ListViewDataItem In ListBox_Table_K.Items
                    For Each item As ListViewDataItem In ListBox_Table_C.Items
                        If item.Tag = item_K.Tag And item.CheckState <> item_K.CheckState Then
                            item.CheckState = item_K.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_M.Items
                        If item.Tag = item_K.Tag And item.CheckState <> item_K.CheckState Then
                            item.CheckState = item_K.CheckState
                        End If
                    Next
                    For Each item As ListViewDataItem In ListBox_Table_Y.Items
                        If item.Tag = item_K.Tag And item.CheckState <> item_K.CheckState Then
                            item.CheckState = item_K.CheckState
                        End If
                    Next

                Next
        End Select
    End Sub


    ''' <summary>
    ''' Maps a group tag to one grid column, sets that column's visibility, then gives every column
    ''' an equal share of the grid width.
    ''' </summary>
    Public Shared Function mostrar_esconder_colunas_tabela(ByVal tag As String, ByVal valor As Boolean, ByVal grid As RadGridView) As Double

        For Each GridColumn As GridViewDataColumn In grid.Columns
            ' Tag-to-column map: "target" → YT, "measurements" → YM, "cal_old" → YCTP_IN,
            ' "cal_new" → YCTP_OUT. An unknown tag changes no visibility but still triggers the
            ' width pass below.
            If GridColumn.Name = "YT" And tag = "target" Then
                ' Visibility is assigned only when it differs from the requested value, so
                ' repeated calls with the same state leave the column as it is.
                If GridColumn.IsVisible = True And valor = False Then
                    GridColumn.IsVisible = False
                ElseIf GridColumn.IsVisible = False And valor = True Then
                    GridColumn.IsVisible = True
                End If
            ElseIf GridColumn.Name = "YM" And tag = "measurements" Then
                If GridColumn.IsVisible = True And valor = False Then
                    GridColumn.IsVisible = False
                ElseIf GridColumn.IsVisible = False And valor = True Then
                    GridColumn.IsVisible = True
                End If
            ElseIf GridColumn.Name = "YCTP_IN" And tag = "cal_old" Then
                If GridColumn.IsVisible = True And valor = False Then
                    GridColumn.IsVisible = False
                ElseIf GridColumn.IsVisible = False And valor = True Then
                    GridColumn.IsVisible = True
                End If
            ElseIf GridColumn.Name = "YCTP_OUT" And tag = "cal_new" Then
                If GridColumn.IsVisible = True And valor = False Then
                    GridColumn.IsVisible = False
                ElseIf GridColumn.IsVisible = False And valor = True Then
                    GridColumn.IsVisible = True
                End If
            End If
        Next

        ' Only visible columns count toward the divisor.
        Dim visible_cols As Integer = 0
        Dim GridWidth As Integer = grid.Width
        For Each col As GridViewDataColumn In grid.Columns
            If col.IsVisible = True Then
                visible_cols = visible_cols + 1
            End If
        Next

        ' For example, an 800-pixel-wide grid with 5 visible columns gives 160 per column. Width
        ' is an Integer, so a fraction such as 202.5 is rounded on assignment.
        Dim nova_width As Double = GridWidth / visible_cols
        Dim nova_width_total As Double
        ' Hidden columns also receive the new width, so they come back at the same size when shown
        ' again.
        For Each column As GridViewDataColumn In grid.Columns
            column.Width = nova_width
        Next

        Return nova_width_total
    End Function

    ''' <summary>
    ''' Opens the calibration editor as a modal dialog and, only on OK, recomputes the curves of all
    ''' four tables for the calibration type in effect after the dialog.
    ''' </summary>
    Private Sub btn_edit_old_Click(sender As Object, e As EventArgs) Handles btn_edit_old.Click
        Dim calibration_type_original = Calibration_Old_Tipo
        Dim frm As Form = My.Forms.EditCalibration

        frm.ShowDialog()

        If frm.DialogResult = DialogResult.OK Then
            ' Both the first branch and the "linear" case below call the linear update, so the
            ' dispatch depends only on the type read after the dialog. A type other than the four
            ' listed recomputes nothing.
            If calibration_type_original = "linear" And Calibration_Old_Tipo = "linear" Then
                Calc_curve_Update_Linear(tabela_C, tabela_M, tabela_Y, tabela_K)
            Else
                If Calibration_Old_Tipo = "linear" Then
                    Calc_curve_Update_Linear(tabela_C, tabela_M, tabela_Y, tabela_K)
                ElseIf Calibration_Old_Tipo = "manual" Then
                    Calc_curve_Update_Manual(tabela_C, tabela_M, tabela_Y, tabela_K, tabela_calibracao_manual)
                ElseIf Calibration_Old_Tipo = "last_updated" Then
                    Calc_curve_Update_LastUpdated(tabela_C, tabela_M, tabela_Y, tabela_K, tabela_calibracao_history)
                ElseIf Calibration_Old_Tipo = "history" Then
                    Calc_curve_Update_ToHistory(tabela_C, tabela_M, tabela_Y, tabela_K, tabela_calibracao_history)
                End If
            End If
        Else

        End If
    End Sub


    ''' <summary>
    ''' Export stops at the first missing setting: the folder must exist and the format string needs
    ''' at least two characters.
    ''' </summary>
    Private Sub btn_Export_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Export.Click
        Dim export_folder = My.Settings.export_folder
        Dim export_format = My.Settings.export_format
        If Not System.IO.Directory.Exists(export_folder) Then
            MsgBox(trans("export_path_not_defined"))
        ElseIf Len(export_format) < 2 Then
            MsgBox(trans("export_format_not_defined"))
        Else
            ' A confirmation is asked only when the old calibration was exported after the
            ' measurement date and its type is not linear. Cancel leaves before any folder or file
            ' is made.
            If Calibration_Old_Exported_Date > Public_M_DateS And Not Calibration_Old_Tipo = "linear" Then
                If MessageBox.Show(trans("measure_data_older_than_old_calibration") & vbCrLf &
                                  trans("question_wish_continue"), trans("question_continue"),
                                  MessageBoxButtons.OKCancel, MessageBoxIcon.Question).Equals(DialogResult.OK) Then
                Else
                    Exit Sub
                End If
            Else
            End If

            ' The target folder is nested as export_folder\machine
            ' (machineType)\targetset_screening.
            Dim folder_export = export_folder & "\" & Public_machine & " (" & Public_machineType & ")\" &
                                Public_targetset & "_" & Public_screening
            If Not System.IO.Directory.Exists(folder_export) Then
                System.IO.Directory.CreateDirectory(folder_export)
            End If
            ' Rechecked after CreateDirectory so a folder that still does not exist ends in an
            ' error message instead of a write.
            If System.IO.Directory.Exists(folder_export) Then
                ' The timestamp uses the yyyy-MM-dd_HHmmss pattern, so exports made in different
                ' seconds get different names.
                Dim newFile = folder_export & "\\" & Public_machine & "-" & Public_targetset & "_" & Public_screening &
                              " " & Now.ToString("yyyy-MM-dd_HHmmss") & ".txt"
                ' Export runs before the database save and whatever its result is; its returned
                ' name is the input to the converter.
                Dim file_name = Export(tabela_C, tabela_M, tabela_Y, tabela_K)

                Dim ex As Object = Export_Curves_to_Couch()
                ' Any reply other than exactly "OK" is treated as an error text and shown, and the
                ' conversion is skipped.
                If ex <> "OK" Then
                    MsgBox(trans("error_saving_to_database") & vbCrLf & ex)
                Else
                    ' The converter takes the format, source and destination as char arrays and
                    ' returns a char array.
                    Dim convert = SelmeVex.FENRIRIO_Convert.Convert(export_format.ToCharArray(), file_name.ToCharArray(),
                                                                     newFile.ToCharArray())
                    ' An empty converter reply means success, after which the export folder is
                    ' opened in the shell. Any other reply is shown as the error message.
                    If Len(convert) = 0 Then
                        MsgBox(trans("files_exported_success"))
                        Process.Start(folder_export)
                    Else
                        MsgBox(New String(convert))
                    End If
                End If
            Else
                MsgBox(trans("error_create_folders_export"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds one export record with a fresh GUID and version 1, serializes it as indented JSON and
    ''' returns Write_Json's status string, which btn_Export_Click compares with "OK".
    ''' </summary>
    Public Function Export_Curves_to_Couch() As String
        Dim couch_export As New Export_to_couch
        couch_export.export_ID = Guid.NewGuid
        couch_export.export_version = 1
        ' These *_value fields back the Public_* properties used for the export path, so both
        ' give the same values.
        couch_export.targetset_key = Public_targetset_value
        couch_export.screening = Public_screening_value
        couch_export.method = Public_Method_value
        couch_export.press_name = Public_machine_value
        couch_export.machine_type = Public_machineType_value
        ' Two timestamps are kept: when the export ran and when the measurement was taken.
        couch_export.timestamp_export = Now
        couch_export.timestamp_measure_export = Public_M_DateS
        couch_export.currentCalibrationType = Calibration_Old_Tipo
        couch_export.calibrated_current_curve_id = Calibration_Old_ID
        couch_export.comments = ""
        couch_export.status = ""
        ' Colours are added in the order Black, Cyan, Magenta, Yellow, so the JSON array lists
        ' them in that order.
        couch_export.colors.Add(Export_Curves_to_Couch_detail_individual_color("Black"))
        couch_export.colors.Add(Export_Curves_to_Couch_detail_individual_color("Cyan"))
        couch_export.colors.Add(Export_Curves_to_Couch_detail_individual_color("Magenta"))
        couch_export.colors.Add(Export_Curves_to_Couch_detail_individual_color("Yellow"))

        Dim export_json As String = JsonConvert.SerializeObject(couch_export, Formatting.Indented)
        ' "export_couchdb" is passed to Write_Json together with the JSON text.
        Return Write_Json("export_couchdb", export_json)
    End Function
End Class
