Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Data
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI


Public Class EditCalibration

    Private pai As TargetSetDet
    Dim public_filtro_history_drop_down As String

    Private Sub TableLayoutPanel_central_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs) Handles TableLayoutPanel_central.CellPaint
        Select Case e.Row
            Case 0

                ' Only row 0 is painted, giving the header band.
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(151, 151, 154)), e.CellBounds)

        End Select
    End Sub

    Private Sub top_linha_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs) Handles top_linha.CellPaint
        ' Columns 0-3 and 4-7 repeat the same four colours.
        Select Case e.Column
            Case 0

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 0, 0)), e.CellBounds)
            Case 1

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 156, 221)), e.CellBounds)
            Case 2

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(193, 0, 118)), e.CellBounds)
            Case 3

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(255, 255, 0)), e.CellBounds)
            Case 4

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 0, 0)), e.CellBounds)
            Case 5

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 156, 221)), e.CellBounds)
            Case 6

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(193, 0, 118)), e.CellBounds)
            Case 7

                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(255, 255, 0)), e.CellBounds)
        End Select
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click


        ' em vez do drop dizia se a calibração é nova, historico ou linear, agora passa a dizer se é last updated (calibração nova), historica, ou linear.


        pai.Calibration_Old_Tipo = drop_tipo_calibracao.SelectedItem.Tag
        ' The name is the translated tag, so the parent's label follows the current language.
        pai.Calibration_Old_Nome = trans(drop_tipo_calibracao.SelectedItem.Tag)

        If pai.Calibration_Old_Tipo = "last_updated" Or pai.Calibration_Old_Tipo = "history" Then

            ' Both last_updated and history need an item selected in drop_historico, as its text
            ' and tag are read here.
            pai.label_Sum_Old_Curve.Text = pai.Calibration_Old_Nome & " (" & drop_historico.SelectedItem.Text & ")"
            pai.Calibration_Old_ID = drop_historico.SelectedItem.Tag


            ' Needs the selected export tag to match an export_ID row in tabela_history_list,
            ' because rows_2(0) is read without a count check.
            Dim rows_2() As DataRow = pai.tabela_history_list.Select("export_ID = '" & drop_historico.SelectedItem.Tag & "'")
            pai.Calibration_Old_Exported_Date = rows_2(0).Item("timestamp_export")

        Else

            pai.label_Sum_Old_Curve.Text = pai.Calibration_Old_Nome
            ' Cleared so the next opening of the dialog does not reselect an export for linear or
            ' manual.
            pai.Calibration_Old_ID = ""

        End If

        ' The caller reads the values written to pai only after receiving OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click


        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub EditCalibration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Height = 200


        ' The size is fixed, so the heights set in code (200, 550, 800) are the only sizes the
        ' form takes.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle ' não é possivel aumentar o tamanho da  form

        Label_Top_Panel.Text = "| " & trans("curves_to_calibrate")

        '''''''' para ir buscar informação à form main. Com isto depois em quase todas as situações já só chamo pai.funçao e não 'Main.funçao (quando faço, nao carrega posiçao x,c,y,m,k no radchart. só mostra X.

        '''*****For rápido para encontrar o componente de tipo X que está no panel central:
        Dim pai_TEMP As System.Windows.Forms.UserControl
        ' If more than one control is named TargetSetDet, the last one wins. If none is found, pai
        ' stays Nothing and every later use of pai fails.
        For Each pai_TEMP In Main.Panel_central.Controls
            If pai_TEMP.Name = "TargetSetDet" Then
                pai = pai_TEMP
            End If
        Next
        '''*****! EM LADO NENHUM USAR O MAIN.EXCEPTO EM SITUAÇÃO ONDE PRECISAMOS DE USAR O MAIN* 


        'já que a informação na tabela last_updated está sempre inalterada, não só é preciso ler no processo de init como iremos ler sempre que haja alterações às tabelas.


        Dim type_choosen As String
        ' Must equal one of the Tag values in drop_tipo_calibracao, or no type is preselected.
        type_choosen = pai.Calibration_Old_Tipo ' qual o tipo que está alocado na deteção de TVI em activação

        Dim tabela_calibration_history_list As DataTable = pai.tabela_history_list


        For Each Item In drop_tipo_calibracao.Items

            Item.Text = trans(Item.Tag)

            If Item.Tag = type_choosen Then ' para ficar selecionado a que estiver ativada
                Item.Selected = True
            Else
                Item.Selected = False
            End If

        Next


        Grid_Manual.DataSource = pai.tabela_calibracao_manual
        Grid_Histórico.DataSource = pai.tabela_calibracao_history


        ' ******* filtro básico **********
        ' REMOVE %100 que queremos em printers com tintas transparentes..(este é o caso das Epson)
        '  REMOVE %0 que queremos em printers com tintas transparentes..(este é o caso das Epson)

        CType(Grid_Manual.DataSource, DataTable).DefaultView.RowFilter = " X > 0 and X < 100 "

        ' RowFilter is set on the table's single DefaultView, so the parent's table stays filtered
        ' after this dialog closes. The 0 and 100 rows are hidden, leaving only the values between
        ' them.
        CType(Grid_Histórico.DataSource, DataTable).DefaultView.RowFilter = " X > 0 and X < 100 "


        Grid_Manual.TableElement.RowHeight = 40

        Grid_Manual.TableElement.TableHeaderHeight = 30

        Grid_Histórico.TableElement.RowHeight = 25

        Grid_Histórico.TableElement.TableHeaderHeight = 30


        Dim manual_num_rows_max As Integer


        manual_num_rows_max = Grid_Manual.RowCount
        ' Fits the grid to its visible rows so it does not scroll. With 9 rows left after the
        ' filter, the height is 30 + 40 * 9 = 390.
        Grid_Manual.Height = Grid_Manual.TableElement.TableHeaderHeight + Grid_Manual.TableElement.RowHeight * manual_num_rows_max 'limita a zoom


        Dim history_num_rows_max As Integer


        history_num_rows_max = Grid_Histórico.RowCount
        ' Same sizing with 25-pixel rows, so 9 rows give 30 + 25 * 9 = 255.
        Grid_Histórico.Height = Grid_Histórico.TableElement.TableHeaderHeight + Grid_Histórico.TableElement.RowHeight * history_num_rows_max 'limita a zoom


        Grid_Manual.CurrentRow = Nothing
        Grid_Manual.ClearSelection()

        Grid_Histórico.CurrentRow = Nothing
        Grid_Histórico.ClearSelection()

        ' These visibility and height settings repeat drop_tipo_calibracao_SelectedIndexChanged
        ' and must stay in step with it. That handler also refills drop_historico, which is done
        ' separately below.
        If drop_tipo_calibracao.SelectedItem.Tag = "linear" Then


            Grid_Manual.Visible = False
            Grid_Histórico.Visible = False
            drop_historico.Visible = False
            Panel_dummy_para_history.Visible = False
            Me.Height = 200


        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "manual" Then

            Grid_Manual.Visible = True
            Grid_Histórico.Visible = False
            drop_historico.Visible = False
            Panel_dummy_para_history.Visible = False
            Me.Height = 550

        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "last_updated" Then

            Grid_Manual.Visible = False
            Grid_Histórico.Visible = True
            drop_historico.Visible = True
            Panel_dummy_para_history.Visible = True
            Me.Height = 800

        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "history" Then

            Grid_Manual.Visible = False
            Grid_Histórico.Visible = True
            drop_historico.Visible = True
            Panel_dummy_para_history.Visible = True
            Me.Height = 800


        End If


        'o drop está vazio
        listar_curvas_hist_na_drop(tabela_calibration_history_list, drop_tipo_calibracao.SelectedItem.Tag)

        'check para sabermos se existe algum histórico
        Dim historico_existente As Integer
        historico_existente = existe_historico_check(tabela_calibration_history_list)

        'ir filtrar o historialdeveria de ser o a única loa da primeira vez que entro aqui (a variável que tenho, para evetualmente mudar de curva, esta vazia)
        For Each Item In drop_historico.Items
            ' Reselects the export chosen last time. For linear and manual, Calibration_Old_ID was
            ' set to "", so no item matches.
            If Item.Tag = pai.Calibration_Old_ID Then ' para ficar selecionado a que estiver ativada
                Item.Selected = True
            Else
                Item.Selected = False
            End If

        Next

        If historico_existente = 0 Then

            If drop_tipo_calibracao.SelectedItem.Tag = "last_updated" Or drop_tipo_calibracao.SelectedItem.Tag = "history" Then ' apanho o caso da historica

                For Each Item In drop_tipo_calibracao.Items
                    If Item.Tag = "linear" Then ' para ficar selecionado a que estiver ativada
                        Item.Selected = True
                    Else
                        Item.Selected = False
                    End If

                Next

            End If

            For Each Item In drop_tipo_calibracao.Items 'ou uma ou outra, porque a outra está errada em loading.

                ' With no saved exports, both export-based choices are disabled so OK cannot be
                ' pressed without an export selected.
                If Item.Tag = "last_updated" Or Item.Tag = "history" Then
                    Item.Enabled = False
                End If

            Next

        Else

            For Each Item In drop_tipo_calibracao.Items 'ou uma ou outra, porque a outra está errada em loading.

                If Item.Tag = "last_updated" Or Item.Tag = "history" Then
                    Item.Enabled = True
                End If

            Next


        End If

    End Sub

    Public Function listar_curvas_hist_na_drop(tabela As DataTable, tipo As String) As Integer


        If tipo = "history" Then


            drop_historico.Items.Clear()


            For Each Row As DataRow In tabela.Rows

                Dim Item = New Telerik.WinControls.UI.RadListDataItem

                Item.Text = Row.Item("timestamp_export")
                Item.Tag = Row.Item("export_ID")
                drop_historico.Items.Add(Item)

                ' Runs inside the loop, so the first export is reselected on every pass. Selecting
                ' it raises drop_historico_SelectedIndexChanged, which loads that export's curve
                ' into the history grid.
                drop_historico.Items(0).Selected = True ' que para nenhuma, porque importa sempre através do filtro. E parece-me bem. (seleciona sempre a primeira curva)

            Next

        ElseIf tipo = "last_updated" Then

            drop_historico.Items.Clear()

            If tabela.Rows.Count > 0 Then

                Dim Item = New Telerik.WinControls.UI.RadListDataItem

                ' Only row 0 is offered as the latest export, so "latest" depends on the row order
                ' of tabela_history_list.
                Item.Text = tabela.Rows(0).Item("timestamp_export")
                Item.Tag = tabela.Rows(0).Item("export_ID")
                drop_historico.Items.Add(Item)

                drop_historico.Items(0).Selected = True ' que para nenhuma, porque importa sempre através do filtro. E parece-me bem. (seleciona sempre a primeira curva)
            End If
        End If

    End Function


    ''' <summary>
    ''' Returns 1 when the export list has rows and 0 when it is empty.
    ''' </summary>
    Public Function existe_historico_check(tabela As DataTable) As Integer

        If tabela.Rows.Count > 0 Then
            Return 1
        Else
            Return 0
        End If

    End Function

    Private Sub Label_Top_Panel_Click(sender As Object, e As EventArgs) Handles Label_Top_Panel.Click


    End Sub

    Private Sub EditCalibration_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

    End Sub

    ''' <summary>
    ''' Closing a modal form this way returns DialogResult.Cancel to the caller, as Cancel_Button
    ''' does.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub Grid_Manual_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles Grid_Manual.CellFormatting
        If e.CellElement.ColumnInfo.Name = "X" Then
            e.CellElement.BackColor = Color.LightGray
        ElseIf e.CellElement.ColumnInfo.Name = "C_YManual" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_cyan_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "M_YManual" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_magenta_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "Y_YManual" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_yellow_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "K_YManual" Then
            e.CellElement.ForeColor = Color.Black
        End If
    End Sub

    Private Sub Grid_Histórico_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles Grid_Histórico.CellFormatting
        If e.CellElement.ColumnInfo.Name = "X" Then
            e.CellElement.BackColor = Color.LightGray
        ElseIf e.CellElement.ColumnInfo.Name = "C_Yhistory" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_cyan_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "M_Yhistory" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_magenta_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "Y_Yhistory" Then
            e.CellElement.ForeColor = functions.color_to_rgb(pai.Public_yellow_target_rgb)
        ElseIf e.CellElement.ColumnInfo.Name = "K_Yhistory" Then
            e.CellElement.ForeColor = Color.Black
        End If

    End Sub


    Private Sub drop_tipo_calibracao_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles drop_tipo_calibracao.SelectedIndexChanged
        If drop_tipo_calibracao.SelectedItem.Tag = "linear" Then


            Grid_Manual.Visible = False
            Grid_Histórico.Visible = False
            drop_historico.Visible = False
            Panel_dummy_para_history.Visible = False
            Me.Height = 200


        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "manual" Then

            Grid_Manual.Visible = True
            Grid_Histórico.Visible = False
            drop_historico.Visible = False
            Panel_dummy_para_history.Visible = False
            Me.Height = 550

        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "last_updated" Then

            Grid_Manual.Visible = False
            Grid_Histórico.Visible = True
            drop_historico.Visible = True
            Panel_dummy_para_history.Visible = True
            Me.Height = 800

            listar_curvas_hist_na_drop(pai.tabela_history_list, drop_tipo_calibracao.SelectedItem.Tag)

        ElseIf drop_tipo_calibracao.SelectedItem.Tag = "history" Then


            Grid_Manual.Visible = False
            Grid_Histórico.Visible = True
            drop_historico.Visible = True
            Panel_dummy_para_history.Visible = True
            Me.Height = 800

            listar_curvas_hist_na_drop(pai.tabela_history_list, drop_tipo_calibracao.SelectedItem.Tag)

        End If

    End Sub


    Private Sub drop_historico_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles drop_historico.SelectedIndexChanged
        ' SelectedIndex is -1 after listar_curvas_hist_na_drop clears the list, and the grid is
        ' hidden until an export is chosen.
        If Me.drop_historico.SelectedIndex > -1 Then

            ' tenho de carregar o valor da curva para a grid_histórico
            Dim list_Json_tokens_last_updated As IList(Of JToken) = functions.Read_Json("History_object", "", "", 20, drop_historico.SelectedItem.Tag)
            Dim historico_list_data_vector As New List(Of SavedDataFromDatabase)

            For Each item As JToken In list_Json_tokens_last_updated

                Dim single_import_info As SavedDataFromDatabase = JsonConvert.DeserializeObject(Of SavedDataFromDatabase)(item.ToString())
                historico_list_data_vector.Add(single_import_info)

            Next


            For Each Data As SavedDataFromDatabase In historico_list_data_vector

                'ir buscar as cores e os valores e por na tabela

                For Each color As ExportColors In Data.colors
                    ' The history grid is bound directly to pai.tabela_calibracao_history, so each
                    ' colour's curve written here shows in Grid_Histórico without rebinding, and
                    ' stays in the parent's table after the dialog closes.
                    functions.calibration_new_history_curva_para_tabela(pai.tabela_calibracao_history, color.color, color.calculated_calibration_new_absol)
                Next
            Next

            Grid_Histórico.Visible = True



        Else
            Grid_Histórico.Visible = False
        End If
    End Sub
End Class
