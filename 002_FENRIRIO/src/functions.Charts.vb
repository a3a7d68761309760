Partial Public Module functions

    Public Function color_to_rgb(ByVal cor_list As List(Of hex_rgb)) As Color
        Dim r As Integer = 0
        Dim g As Integer = 0
        Dim b As Integer = 0

        For Each cor In cor_list
            ' For each channel, the last entry that passes this test wins, and a channel that no
            ' entry sets stays 0. An empty list gives black.
            If cor.r <> Nothing Then
                r = cor.r
            End If

            If cor.g <> Nothing Then
                g = cor.g
            End If

            If cor.b <> Nothing Then
                b = cor.b
            End If
        Next

        ' Each channel has to be in the range 0 to 255, or Color.FromArgb throws
        ' ArgumentException.
        color_to_rgb = Color.FromArgb(r, g, b)
    End Function

    ''' <summary>
    ''' "A,R,G,B" (as kept in My.Settings, e.g. "255,0,128,0") to a Color.
    ''' </summary>
    Public Function argb_string_to_color(ByVal s As String) As Color
        Dim partes() As String = s.Split(","c)
        Return Color.FromArgb(CInt(partes(0)), CInt(partes(1)), CInt(partes(2)), CInt(partes(3)))
    End Function

    Public Function color_to_argb_string(ByVal c As Color) As String
        Return c.A & "," & c.R & "," & c.G & "," & c.B
    End Function

    ''' <summary>
    ''' Liga a tabela da tinta à grid (só leitura); cabeçalhos traduzidos pelo nome da coluna. Ficam
    ''' visíveis X, YT, YM, YCTP_IN e YCTP_OUT, as colunas que as opções da tabela mostram / escondem.
    ''' </summary>
    Public Sub definir_caracteristicas_gridview(ByVal grid As RadGridView, ByVal tabela As DataTable)
        grid.DataSource = tabela
        grid.ReadOnly = True
        grid.AllowAddNewRow = False
        grid.AllowDeleteRow = False
        grid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        For Each coluna As GridViewDataColumn In grid.Columns
            coluna.HeaderText = trans(coluna.Name)
            coluna.FormatString = "{0:N2}"
            coluna.IsVisible = {"X", "YT", "YM", "YCTP_IN", "YCTP_OUT"}.Contains(coluna.Name)
        Next
    End Sub

    ''' <summary>
    ''' Acrescenta ao gráfico a série do tipo pedido, sobre X: Target (YT_REL), TargetTolUp / TargetTolDown
    ''' (YTtolUp / YTtolDown), Measurements (YM_REL, na cor da tinta), CTP_IN (YCTP_IN_REL), CTP_OUT
    ''' (YCTP_OUT_REL); Zero é a linha do 0 e Dummy uma série escondida sobre X.
    ''' </summary>
    Public Sub inserir_serie_grafico(ByVal grafico As RadChartView, ByVal tipo As String, ByVal tabela As DataTable, ByVal rgb As List(Of hex_rgb))
        Dim serie As New LineSeries
        serie.Name = tipo
        serie.DataSource = tabela
        serie.CategoryMember = "X"
        serie.BorderWidth = 2
        serie.PointSize = New SizeF(0, 0)
        Select Case tipo
            Case "Target"
                serie.ValueMember = "YT_REL"
                serie.BorderColor = argb_string_to_color(My.Settings.color_target)
            Case "Dummy"
                serie.ValueMember = "X"
                serie.IsVisible = False
            Case "Zero"
                Dim zero As New DataTable
                zero.Columns.Add("X", GetType(Double))
                zero.Columns.Add("Y", GetType(Double))
                For x As Integer = 0 To 100 Step 5
                    zero.Rows.Add(x, 0)
                Next
                serie.DataSource = zero
                serie.ValueMember = "Y"
                serie.BorderColor = Color.Gray
                serie.BorderWidth = 1
            Case "TargetTolUp", "TargetTolDown"
                serie.ValueMember = If(tipo = "TargetTolUp", "YTtolUp", "YTtolDown")
                serie.BorderColor = argb_string_to_color(My.Settings.color_tolerances)
                serie.BorderWidth = 1
                serie.DashStyle = DashStyle.Dash
            Case "Measurements"
                serie.ValueMember = "YM_REL"
                serie.BorderColor = color_to_rgb(rgb)
                serie.PointSize = New SizeF(6, 6)
            Case "CTP_IN"
                serie.ValueMember = "YCTP_IN_REL"
                serie.BorderColor = argb_string_to_color(My.Settings.color_calibration_old)
            Case "CTP_OUT"
                serie.ValueMember = "YCTP_OUT_REL"
                serie.BorderColor = argb_string_to_color(My.Settings.color_calibration_new)
        End Select
        grafico.Series.Add(serie)
    End Sub

    ''' <summary>
    ''' Textos das opções traduzidos pela Tag; a opção measurements fica na cor da tinta (as listas
    ''' das tabelas vêm sem cor, rgb Nothing).
    ''' </summary>
    Public Sub definir_caracteristicas_chart_list_view(ByVal lista As RadCheckedListBox, ByVal rgb As List(Of hex_rgb))
        For Each item As ListViewDataItem In lista.Items
            item.Text = trans(item.Tag)
            If item.Tag = "measurements" And rgb IsNot Nothing Then
                item.ForeColor = color_to_rgb(rgb)
            End If
        Next
    End Sub

    Public Sub definir_caracteristicas_grafico(ByVal grafico As RadChartView)
        grafico.ShowGrid = True
        grafico.ShowLegend = False
    End Sub

End Module
