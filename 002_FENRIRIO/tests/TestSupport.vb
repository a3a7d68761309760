''' <summary>
''' Test helpers: the CouchDB replacement that test.sh starts, jobs of their own in it, and the
''' program's windows driven on the test's thread as a user would.
''' </summary>
Module TestSupport

    Function Couch(metodo As String, caminho As String, Optional corpo As String = Nothing) As String
        Using web As New WebClient With {.Encoding = Text.Encoding.UTF8}
            web.Headers("Authorization") = "Basic " & Convert.ToBase64String(Text.Encoding.Default.GetBytes("<couchdb-user>:<couchdb-password>"))
            web.Headers("Content-Type") = "application/json"
            Dim url = "http://127.0.0.1:5984/" & caminho
            If metodo = "GET" Then Return web.DownloadString(url)
            Return web.UploadString(url, metodo, If(corpo, ""))
        End Using
    End Function

    ''' <summary>A TVI curve of valor at every point 5..95, held under (100 - x) / 2 near 100.</summary>
    Function Curva(valor As Double) As JObject
        Dim c As New JObject
        For x = 5 To 95 Step 5
            c("_" & x) = Math.Min(valor, (100 - x) / 2)
        Next
        Return c
    End Function

    ''' <summary>
    ''' Stores a job of its own: a press, a target set whose inks all aim at TVI 10 (band 6..14) and
    ''' one measurement export with TVI medido for every ink but those named in sem_medicao.
    ''' Returns the press name; the target set is press & " TS", screening "AM 175".
    ''' </summary>
    Function Novo_job(medido As Double, Optional sem_medicao As String = "", Optional data As String = "2026-12-01T10:00:00") As String
        Dim press = "Press " & Guid.NewGuid.ToString("N").Substring(0, 8)
        Dim inks As New JArray, medidas As New JArray
        For Each cor In {"Cyan", "Magenta", "Yellow", "Black"}
            inks.Add(New JObject From {{"color", cor}, {"hex_text", "#000000"}, {"delta_e_tolerance", 5},
                {"hex_rgb", JArray.Parse("[{""r"":10},{""g"":20},{""b"":30}]")}, {"lab", JArray.Parse("[{""l"":50},{""a"":1},{""b"":2}]")},
                {"tvi_curve", New JArray(Curva(10))}, {"tvi_curve_tolup", New JArray(Curva(14))}, {"tvi_curve_toldown", New JArray(Curva(6))}})
            If Not sem_medicao.Contains(cor) Then
                medidas.Add(New JObject From {{"color", cor}, {"avg_deltae", 1.5}, {"avg_density", 1.4},
                    {"avg_lab", JArray.Parse("[{""l"":51},{""a"":2},{""b"":3}]")}, {"avg_tvi", New JArray(Curva(medido))}})
            End If
        Next
        Couch("POST", "inkzone-targetsets", New JObject From {{"type", "targetset"}, {"targetset_key", press & " TS"}, {"screening", "AM 175"}, {"inks", inks}}.ToString)
        Couch("POST", "inkzone-ctp-export", New JObject From {{"type", "settings"}, {"machine_name", press}, {"machine_type", "Offset"}, {"targetset_key", press & " TS"}}.ToString)
        Nova_medicao(press, medidas, data, "Average")
        Return press
    End Function

    Sub Nova_medicao(press As String, medidas As JArray, data As String, metodo As String)
        Couch("POST", "inkzone-ctp-export", New JObject From {{"type", "export"}, {"press_name", press}, {"targetset_key", press & " TS"}, {"screening", "AM 175"},
            {"method", metodo}, {"timestamp_export", data}, {"colors", medidas}}.ToString)
    End Sub

    ''' <summary>Saves an export of the job whose new cyan curve is X + desvio, as the program saves one.</summary>
    Function Guardar_export(press As String, data As String, desvio As Double) As String
        Dim curva As New JObject
        For x = 5 To 95 Step 5
            curva("_" & x) = x + desvio
        Next
        Dim id = Guid.NewGuid.ToString
        Assert.Equal("OK", Write_Json("export_couchdb", New JObject From {{"export_ID", id}, {"press_name", press}, {"targetset_key", press & " TS"},
            {"screening", "AM 175"}, {"timestamp_export", data}, {"currentCalibrationType", "linear"},
            {"colors", New JArray(New JObject From {{"color", "Cyan"}, {"calculated_calibration_new_absol", curva}})}}.ToString))
        Return id
    End Function

    Sub Esperar(condicao As Func(Of Boolean), Optional segundos As Integer = 60)
        Dim fim = Now.AddSeconds(segundos)
        Do Until condicao()
            If Now > fim Then Throw New TimeoutException()
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Starts Main as the program does (its default instance, on this thread), runs the test and
    ''' closes it again. With the database up Main opens the dashboard by itself.
    ''' </summary>
    Sub Com_main(teste As Action(Of Main), Optional porta As String = "5984")
        Global.FENRIRIO.My.Settings.CouchDB_serverPort = porta
        Dim m = Global.FENRIRIO.My.MyProject.Forms.Main
        Try
            m.Show()
            Esperar(Function() m.Panel_central.Controls.Count > 0 OrElse Not m.btn_reports.Enabled)
            teste(m)
        Finally
            Global.FENRIRIO.My.MyProject.Forms.Main = Nothing
            Global.FENRIRIO.My.MyProject.Forms.EditCalibration = Nothing
            Global.FENRIRIO.My.MyProject.Forms.Login = Nothing
            Global.FENRIRIO.My.Settings.CouchDB_serverPort = "5984"
        End Try
    End Sub

    ''' <summary>A click on a grid cell, as the user's mouse gives it.</summary>
    Sub Clicar(grid As Telerik.WinControls.UI.RadGridView, coluna As Integer, linha As Integer)
        grid.GetType.GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(coluna, linha)})
    End Sub

    ''' <summary>A click on a toggle button, which has no PerformClick.</summary>
    Sub Clicar(botao As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(botao, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens the press's row of the dashboard and returns the loaded job view.</summary>
    Function Abrir_job(m As Main, press As String) As TargetSetDet
        Dim grid = CType(m.Panel_central.Controls(0), Dashboard).RadGridView1
        Dim linha = CType(grid.DataSource, DataTable).Rows.IndexOf(CType(grid.DataSource, DataTable).Select("machineName = '" & press & "'")(0))
        Clicar(grid, grid.Columns.Count - 1, linha)
        Return m.Panel_central.Controls.OfType(Of TargetSetDet).SingleOrDefault
    End Function

    ''' <summary>
    ''' Answers the modal dialogs that the code opens while it is in use: each message text is
    ''' kept, and each dialog is handed to acao or, by default, closed with resposta.
    ''' </summary>
    Class Dialogos
        Implements IDisposable
        Public ReadOnly textos As New List(Of String)
        Public acao As Action(Of Form)
        Public resposta As DialogResult = DialogResult.OK
        Private WithEvents relogio As New Timer With {.Interval = 150, .Enabled = True}
        Private falha As Runtime.ExceptionServices.ExceptionDispatchInfo

        Private Sub relogio_Tick(sender As Object, e As EventArgs) Handles relogio.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                If f.Modal AndAlso f.Visible Then
                    Dim texto = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    If texto IsNot Nothing Then
                        textos.Add(texto.GetValue(f))
                        f.DialogResult = resposta
                    ElseIf acao IsNot Nothing Then
                        relogio.Stop()
                        Try
                            acao(f)
                        Catch ex As Exception
                            ' A failed step closes the dialog and Dispose throws it, so the test fails instead of waiting.
                            If falha Is Nothing Then falha = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                            f.DialogResult = resposta
                        End Try
                        relogio.Start()
                    Else
                        f.DialogResult = resposta
                    End If
                End If
            Next
        End Sub

        ''' <summary>An error that escapes a window is kept, as the program's message box shows it.</summary>
        Public Sub New()
            AddHandler Application.ThreadException, AddressOf Erro_escapado
        End Sub

        Private Sub Erro_escapado(sender As Object, e As Threading.ThreadExceptionEventArgs)
            textos.Add(e.Exception.Message)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            RemoveHandler Application.ThreadException, AddressOf Erro_escapado
            relogio.Dispose()
            falha?.Throw()
        End Sub
    End Class
End Module
