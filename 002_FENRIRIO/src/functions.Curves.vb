Partial Public Module functions

    ''' <summary>
    ''' Lê o target set, a última medição deste press / target set / screening e os exports já
    ''' guardados, preenche os campos Public_* do pai e constrói as tabelas das curvas (X = 0..100,
    ''' passo 5). Devolve "ok" ou o texto de erro que o pai passa ao dashboard.
    ''' </summary>
    Public Function Load_Json_to_datatables(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable, ByVal tabela_K As DataTable,
                                            ByVal tabela_C_only_mesures As DataTable, ByVal tabela_M_only_mesures As DataTable, ByVal tabela_Y_only_mesures As DataTable, ByVal tabela_K_only_mesures As DataTable,
                                            ByVal tabela_calibracao_manual As DataTable, ByVal tabela_calibracao_history As DataTable, ByVal tabela_history_list As DataTable,
                                            ByVal pai As TargetSetDet) As String
        Try
            ' The target set is looked up by a JSON array key of target set and screening. Only
            ' doc_targetset(0) is read below, and an empty result returns before any table or
            ' parent property is touched.
            Dim doc_targetset As IList(Of JToken) = Read_Json("Targetset", JsonConvert.SerializeObject({pai.Public_targetset, pai.Public_screening}), "", 1, "")
            If doc_targetset.Count = 0 Then
                Return trans("error_targetset_not_found")
            End If

            ' Chaves do job, da mais recente para a mais antiga: [press, ts, scr, {}] .. [press, ts, scr]
            Dim chave_inicio As String = JsonConvert.SerializeObject({pai.Public_machine, pai.Public_targetset, pai.Public_screening, New Object})
            Dim chave_fim As String = JsonConvert.SerializeObject({pai.Public_machine, pai.Public_targetset, pai.Public_screening})

            ' medicao stays Nothing when no measurement is found. Every ink then gets tvi Nothing
            ' and is built as unmeasured, and Public_M_DateS keeps whatever value it already had.
            Dim medicao As Exports = Nothing
            Dim medicoes As IList(Of JToken) = Read_Json("Measurements", chave_inicio, chave_fim, 1, "")
            If medicoes.Count > 0 Then
                ' Only the first result is used. Its timestamp_export becomes Public_M_DateS, the
                ' date that the export warning compares with the previous calibration and that the
                ' database record stores as the measurement time.
                medicao = medicoes(0).ToObject(Of Exports)()
                pai.Public_M_DateS = medicao.timestamp_export
            End If

            ' The three arrays are parallel: index i pairs an ink name with its full table and its
            ' measurement-only table. The names must equal the "color" strings in the target set
            ' and measurement documents exactly, or that ink is treated as absent.
            Dim cores() As String = {"Cyan", "Magenta", "Yellow", "Black"}
            Dim tabelas() As DataTable = {tabela_C, tabela_M, tabela_Y, tabela_K}
            Dim tabelas_only() As DataTable = {tabela_C_only_mesures, tabela_M_only_mesures, tabela_Y_only_mesures, tabela_K_only_mesures}

            For i As Integer = 0 To 3
                Dim cor As String = cores(i)

                '____ TARGET
                Dim tinta As JToken = doc_targetset(0)("inks").FirstOrDefault(Function(t) t("color").ToString = cor)
                Dim alvo As Curve = Nothing
                Dim alvo_up As Curve = Nothing
                Dim alvo_down As Curve = Nothing
                If tinta IsNot Nothing Then
                    Dim rgb As List(Of hex_rgb) = tinta("hex_rgb").ToObject(Of List(Of hex_rgb))()
                    Dim hex_text As String = tinta("hex_text").ToString
                    Dim lab As List(Of Lab) = tinta("lab").ToObject(Of List(Of Lab))()
                    Dim delta As Decimal = tinta("delta_e_tolerance").ToObject(Of Decimal)()
                    Dim curva As List(Of Curve) = tinta("tvi_curve").ToObject(Of List(Of Curve))()
                    Dim curva_up As List(Of Curve) = tinta("tvi_curve_tolup").ToObject(Of List(Of Curve))()
                    Dim curva_down As List(Of Curve) = tinta("tvi_curve_toldown").ToObject(Of List(Of Curve))()
                    ' Only the first curve of each list feeds the table, while the whole lists are
                    ' kept on the parent. An empty list throws here, and the Catch turns that into
                    ' the error text for the whole load.
                    alvo = curva(0)
                    alvo_up = curva_up(0)
                    alvo_down = curva_down(0)
                    ' Each case writes the same eight values to that ink's own group of parent
                    ' properties, so adding an ink means adding both a name in cores and a case
                    ' here.
                    Select Case cor
                        Case "Cyan"
                            pai.Public_cyan_exists = True
                            pai.Public_cyan_target_rgb = rgb
                            pai.Public_cyan_target_hex_text = hex_text
                            pai.Public_cyan_target_LAB = lab
                            pai.Public_cyan_deltaE_tolerance = delta
                            pai.Public_cyan_target_Curve = curva
                            pai.Public_cyan_target_curve_tolup_Curve = curva_up
                            pai.Public_cyan_target_curve_toldown_Curve = curva_down
                        Case "Magenta"
                            pai.Public_magenta_exists = True
                            pai.Public_magenta_target_rgb = rgb
                            pai.Public_magenta_target_hex_text = hex_text
                            pai.Public_magenta_target_LAB = lab
                            pai.Public_magenta_deltaE_tolerance = delta
                            pai.Public_magenta_target_Curve = curva
                            pai.Public_magenta_target_curve_tolup_Curve = curva_up
                            pai.Public_magenta_target_curve_toldown_Curve = curva_down
                        Case "Yellow"
                            pai.Public_yellow_exists = True
                            pai.Public_yellow_target_rgb = rgb
                            pai.Public_yellow_target_hex_text = hex_text
                            pai.Public_yellow_target_LAB = lab
                            pai.Public_yellow_deltaE_tolerance = delta
                            pai.Public_yellow_target_Curve = curva
                            pai.Public_yellow_target_curve_tolup_Curve = curva_up
                            pai.Public_yellow_target_curve_toldown_Curve = curva_down
                        Case "Black"
                            pai.Public_black_exists = True
                            pai.Public_black_target_rgb = rgb
                            pai.Public_black_target_hex_text = hex_text
                            pai.Public_black_target_LAB = lab
                            pai.Public_black_deltaE_tolerance = delta
                            pai.Public_black_target_Curve = curva
                            pai.Public_black_target_curve_tolup_Curve = curva_up
                            pai.Public_black_target_curve_toldown_Curve = curva_down
                    End Select
                End If

                '____ MEASUREMENT
                Dim medida As MColors = Nothing
                If medicao IsNot Nothing Then
                    ' A measurement that lacks this ink leaves medida as Nothing, so that ink's
                    ' table gets YM = X and its Public_*_M_exists flag is not set.
                    medida = medicao.colors.FirstOrDefault(Function(c) c.color = cor)
                End If
                Dim tvi As TVICurve = Nothing
                If medida IsNot Nothing Then
                    ' The first averaged curve feeds the table, and the full avg_tvi list is kept
                    ' on the parent.
                    tvi = medida.avg_tvi(0)
                    Select Case cor
                        Case "Cyan"
                            pai.Public_cyan_M_exists = True
                            pai.Public_cyan_M_target_LAB = medida.avg_lab
                            pai.Public_cyan_M_TVI_Curve = medida.avg_tvi
                            pai.Public_cyan_M_density = medida.avg_density
                            pai.Public_cyan_M_deltaE = medida.avg_deltae
                        Case "Magenta"
                            pai.Public_magenta_M_exists = True
                            pai.Public_magenta_M_target_LAB = medida.avg_lab
                            pai.Public_magenta_M_TVI_Curve = medida.avg_tvi
                            pai.Public_magenta_M_density = medida.avg_density
                            pai.Public_magenta_M_deltaE = medida.avg_deltae
                        Case "Yellow"
                            pai.Public_yellow_M_exists = True
                            pai.Public_yellow_M_target_LAB = medida.avg_lab
                            pai.Public_yellow_M_TVI_Curve = medida.avg_tvi
                            pai.Public_yellow_M_density = medida.avg_density
                            pai.Public_yellow_M_deltaE = medida.avg_deltae
                        Case "Black"
                            pai.Public_black_M_exists = True
                            pai.Public_black_M_target_LAB = medida.avg_lab
                            pai.Public_black_M_TVI_Curve = medida.avg_tvi
                            pai.Public_black_M_density = medida.avg_density
                            pai.Public_black_M_deltaE = medida.avg_deltae
                    End Select
                End If

                ' This is called for every ink, even one with no target or no measurement, because
                ' valor_da_curva turns a missing curve into 0. For example, an ink absent from the
                ' target set gets YT = X at every row.
                preencher_tabela_tinta(tabelas(i), tabelas_only(i), alvo, alvo_up, alvo_down, tvi)
            Next

            ' Both tables start as identity curves, with each ink column equal to X. A Manual or
            ' LastUpdated calculation run before any edit therefore gives the same YCTP_IN as
            ' Linear.
            criar_tabela_calibracao(tabela_calibracao_manual, "_YManual")
            criar_tabela_calibracao(tabela_calibracao_history, "_Yhistory")

            '____ EXPORTS JÁ GUARDADOS DESTE JOB (mais recente primeiro)
            Criar_Datatable(tabela_history_list, "history_list")
            ' The same key range is read with 200 as the count argument. Each result is
            ' deserialized and appended as one row of the history list.
            For Each doc As JToken In Read_Json("History_job", chave_inicio, chave_fim, 200, "")
                Dim item As List_Exports_from_Database = JsonConvert.DeserializeObject(Of List_Exports_from_Database)(doc.ToString)
                Adicionar_linha_history_list(tabela_history_list, item)
            Next
        Catch ex As Exception
            ' Any failure in the reads, conversions or table building ends up here. The caller
            ' gets the translated message plus the exception text on a new line, never "ok".
            Return trans("error_reading_database") & vbCrLf & ex.Message
        End Try

        Return "ok"
    End Function

    ''' <summary>
    ''' Tabela de uma tinta: X, YT = X + YT_REL, tolerâncias (relativas), YM = X + YM_REL. Uma tinta
    ''' sem medição fica com YM_REL 0 (YM = X) e marcada como não medida, para o cálculo lhe manter
    ''' a calibração antiga. A tabela só de medições tem os pontos 5..95 das tintas medidas.
    ''' </summary>
    Private Sub preencher_tabela_tinta(ByVal tabela As DataTable, ByVal tabela_only As DataTable, ByVal alvo As TVICurve, ByVal alvo_up As TVICurve, ByVal alvo_down As TVICurve, ByVal medida As TVICurve)
        ' Columns are added on every call, so the tables must arrive without these columns. A
        ' repeated call on the same table throws on the duplicate name.
        For Each coluna In {"X", "YT", "YT_REL", "YTtolUp", "YTtolDown", "YM", "YM_REL", "YGP", "YCTP_IN", "YCTP_IN_REL", "YCTP_OUT", "YCTP_OUT_REL"}
            tabela.Columns.Add(coluna, GetType(Double))
        Next
        For Each coluna In {"X", "YM", "YM_REL"}
            tabela_only.Columns.Add(coluna, GetType(Double))
        Next
        ' calcular_calibracao_nova reads this flag to decide whether to invert the measured curve
        ' for this ink.
        tabela.ExtendedProperties("medido") = medida IsNot Nothing

        ' YGP e YCTP_* ficam vazias até ao Calc_curve_Update_*.
        For x As Integer = 0 To 100 Step 5
            ' Values fill the columns in the order declared, so YGP and the four YCTP columns stay
            ' null. For example, at x = 50 with a target value of 15 and a measured value of 18,
            ' the row gets YT 65, YT_REL 15, YM 68 and YM_REL 18.
            tabela.Rows.Add(x, x + valor_da_curva(alvo, x), valor_da_curva(alvo, x), valor_da_curva(alvo_up, x), valor_da_curva(alvo_down, x),
                            x + valor_da_curva(medida, x), valor_da_curva(medida, x))
            ' A measured ink gets 19 rows (5 to 95) here, and an unmeasured ink gets none.
            If medida IsNot Nothing And x > 0 And x < 100 Then
                tabela_only.Rows.Add(x, x + valor_da_curva(medida, x), valor_da_curva(medida, x))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Tabela manual / histórico: X e uma coluna por tinta (C, M, Y, K + sufixo), a começar em X.
    ''' </summary>
    Private Sub criar_tabela_calibracao(ByVal tabela As DataTable, ByVal sufixo As String)
        tabela.Columns.Add("X", GetType(Double))
        For Each letra In {"C", "M", "Y", "K"}
            tabela.Columns.Add(letra & sufixo, GetType(Double))
        Next
        For x As Integer = 0 To 100 Step 5
            ' The five values fill X and the four ink columns, giving 21 identity rows from 0 to
            ' 100.
            tabela.Rows.Add(x, x, x, x, x)
        Next
    End Sub

    ''' <summary>
    ''' Valor da curva (_5 .. _95) no ponto x; 0 em 0 e 100 e quando não há curva.
    ''' </summary>
    Private Function valor_da_curva(ByVal curva As TVICurve, ByVal x As Integer) As Double
        ' x must otherwise be 5, 10, and so on up to 95, each matching a public field named _5 to
        ' _95. For any other x, GetField returns Nothing and the GetValue call throws.
        If curva Is Nothing OrElse x = 0 OrElse x = 100 Then
            Return 0
        End If
        Return GetType(TVICurve).GetField("_" & x).GetValue(curva)
    End Function

    Public Sub Calc_curve_Update_Linear(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable, ByVal tabela_K As DataTable)
        ' With no source table, YCTP_IN equals X, so the new calibration comes only from the
        ' measured and target curves.
        calcular_calibracao_nova({tabela_C, tabela_M, tabela_Y, tabela_K}, Nothing, "")
    End Sub

    Public Sub Calc_curve_Update_Manual(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable, ByVal tabela_K As DataTable, ByVal manual As DataTable)
        ' The suffix must match the column names that criar_tabela_calibracao gave the manual
        ' table, for example C_YManual.
        calcular_calibracao_nova({tabela_C, tabela_M, tabela_Y, tabela_K}, manual, "_YManual")
    End Sub

    Public Sub Calc_curve_Update_LastUpdated(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable, ByVal tabela_K As DataTable, ByVal history As DataTable)
        calcular_calibracao_nova({tabela_C, tabela_M, tabela_Y, tabela_K}, history, "_Yhistory")
    End Sub

    ''' <summary>
    ''' The history table holds whichever export was chosen, so this is the same as LastUpdated.
    ''' </summary>
    Public Sub Calc_curve_Update_ToHistory(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable, ByVal tabela_K As DataTable, ByVal history As DataTable)
        Calc_curve_Update_LastUpdated(tabela_C, tabela_M, tabela_Y, tabela_K, history)
    End Sub

    ''' <summary>
    ''' YCTP_IN vem de X (fonte Nothing) ou da coluna letra + sufixo da fonte, na mesma linha. Para
    ''' cada X, x é o valor nominal onde a curva medida YM atinge YT(X) (interpolação linear inversa);
    ''' YCTP_OUT(X) = YCTP_IN interpolada em x e YGP = x - X. Os extremos 0 e 100 ficam; uma tinta
    ''' não medida fica com x = X, ou seja YCTP_OUT = YCTP_IN.
    ''' </summary>
    Private Sub calcular_calibracao_nova(ByVal tabelas() As DataTable, ByVal fonte As DataTable, ByVal sufixo As String)
        Dim letras() As String = {"C", "M", "Y", "K"}
        For i As Integer = 0 To 3
            Dim tabela As DataTable = tabelas(i)
            Dim xs As New List(Of Double)
            Dim ym As New List(Of Double)
            Dim ctp_in As New List(Of Double)
            ' Rows of tabela and fonte are paired by index j. Both must therefore hold the same X
            ' values in the same order, which both table builders give: 0 to 100 in steps of 5.
            For j As Integer = 0 To tabela.Rows.Count - 1
                Dim linha As DataRow = tabela.Rows(j)
                If fonte Is Nothing Then
                    linha("YCTP_IN") = linha("X")
                Else
                    linha("YCTP_IN") = fonte.Rows(j)(letras(i) & sufixo)
                End If
                linha("YCTP_IN_REL") = linha("YCTP_IN") - linha("X")
                xs.Add(linha("X"))
                ym.Add(linha("YM"))
                ctp_in.Add(linha("YCTP_IN"))
            Next

            ' The pairs are swapped, mapping measured output YM back to nominal X, so the
            ' inversion only holds where YM rises with X. The second function maps X to the old
            ' calibration, so the new value is read off the old curve.
            Dim medida_inversa = MathNet.Numerics.Interpolate.Linear(ym, xs)
            Dim calibracao_antiga = MathNet.Numerics.Interpolate.Linear(xs, ctp_in)
            For Each linha As DataRow In tabela.Rows
                Dim x As Double = linha("X")
                ' For example, with YT 65 at X = 50, YM 62 at X = 45 and YM 68 at X = 50, x
                ' becomes 47.5, YGP becomes -2.5 and, under a linear old calibration, YCTP_OUT
                ' becomes 47.5. The ends 0 and 100 keep x = X.
                If CBool(tabela.ExtendedProperties("medido")) And x > 0 And x < 100 Then
                    x = medida_inversa.Interpolate(linha("YT"))
                End If
                linha("YGP") = x - linha("X")
                linha("YCTP_OUT") = calibracao_antiga.Interpolate(x)
                linha("YCTP_OUT_REL") = linha("YCTP_OUT") - linha("X")
            Next
        Next
    End Sub

    ''' <summary>
    ''' Escreve a curva (_5 .. _95) de um export na coluna &lt;C|M|Y|K&gt;_Yhistory da tinta; as linhas
    ''' 0 e 100 ficam 0 / 100.
    ''' </summary>
    Public Sub calibration_new_history_curva_para_tabela(ByVal tabela As DataTable, ByVal color As String, ByVal curve As Curve)
        ' Black maps to K and every other name to its first letter, giving C_Yhistory, M_Yhistory
        ' or Y_Yhistory. Any other name gives a column the table lacks, and the write throws.
        Dim coluna As String = If(color = "Black", "K", Left(color, 1)) & "_Yhistory"
        For Each linha As DataRow In tabela.Rows
            ' Rows 0 and 100 are skipped, keeping the identity values that criar_tabela_calibracao
            ' gave them.
            If linha("X") > 0 And linha("X") < 100 Then
                linha(coluna) = valor_da_curva(curve, linha("X"))
            End If
        Next
    End Sub

End Module
