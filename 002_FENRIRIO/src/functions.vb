Partial Public Module functions

    ''' <summary>
    ''' Returns the documents of a query. a and b are JSON keys (startkey / endkey, or the key for
    ''' "Targetset"); id is the document of "History_object". An unknown Query leaves link as
    ''' Nothing, and server errors throw, as in Dashboard.Read_Json.
    ''' </summary>
    Public Function Read_Json(Query As String, a As String, b As String, limit As Integer, id As String) As IList(Of JToken)
        Dim link As String
        If Query = "History_List_All" Then
            link = "fenririo-exports/_design/history/_view/all?descending=true&include_docs=true&limit=" & limit
        ElseIf Query = "History_object" Then
            Return New List(Of JToken) From {JObject.Parse(Pedido("GET", couchdb_link("fenririo-exports/" & id)))}
        ElseIf Query = "History_job" Then
            link = "fenririo-exports/_design/history/_view/by_job?descending=true&include_docs=true&limit=" & limit & "&startkey=" & Uri.EscapeDataString(a) & "&endkey=" & Uri.EscapeDataString(b)
        ElseIf Query = "Targetset" Then
            link = Main.move_targetset_dataset & "/_design/config/_view/targetsets_inks?include_docs=true&key=" & Uri.EscapeDataString(a)
        ElseIf Query = "Measurements" Then
            link = "inkzone-ctp-export/_design/ctp/_view/state?descending=true&include_docs=true&limit=" & limit & "&startkey=" & Uri.EscapeDataString(a) & "&endkey=" & Uri.EscapeDataString(b)
        End If
        Dim o As JObject = JObject.Parse(Pedido("GET", couchdb_link(link)))
        Return o("rows").Select(Function(row) row("doc")).ToList
    End Function

    ''' <summary>
    ''' caller "export_couchdb": stores the Export_to_couch JSON in fenririo-exports under its export_ID.
    ''' </summary>
    Public Function Write_Json(caller As String, json As String) As String
        Dim o As JObject = JObject.Parse(json)
        o("_id") = o("export_ID")
        Try
            Pedido("PUT", couchdb_link("fenririo-exports/" & o("export_ID").ToString), o.ToString)
            Return "OK"
        Catch ex As Exception
            Return Texto_erro(ex)
        End Try
    End Function

    ''' <summary>
    ''' caller "delete_couchdb_id": deletes revision rev of document id in fenririo-exports (db is
    ''' not used).
    ''' </summary>
    Public Function Write_Delete_Json(caller As String, db As String, id As String, rev As String) As String
        Try
            Pedido("DELETE", couchdb_link("fenririo-exports/" & id & "?rev=" & Uri.EscapeDataString(rev)))
            Return "OK"
        Catch ex As Exception
            Return Texto_erro(ex)
        End Try
    End Function

    ''' <summary>
    ''' Asks the server at url:port with the program's credentials; wrong credentials give 401.
    ''' </summary>
    Public Function Verify_database_connection(url As String, port As String) As String
        Try
            Pedido("GET", url & ":" & port & "/")
            Return "OK"
        Catch ex As Exception
            Return Texto_erro(ex)
        End Try
    End Function

    Public Sub Criar_Datatable(table As DataTable, tipo As String)
        If tipo = "history_list" Then
            For Each coluna In {"_rev", "export_ID", "export_version", "targetset_key", "screening", "method", "press_name", "machine_type"}
                table.Columns.Add(coluna)
            Next
            table.Columns.Add("timestamp_export", GetType(DateTime))
            table.Columns.Add("timestamp_measure_export", GetType(DateTime))
            For Each coluna In {"currentCalibrationType", "currentCalibrationType_desc", "calibrated_current_curve_id", "comments", "status"}
                table.Columns.Add(coluna)
            Next
        End If
    End Sub

    ''' <summary>Adds one saved export to a table made by Criar_Datatable(table, "history_list").</summary>
    Public Sub Adicionar_linha_history_list(table As DataTable, item As List_Exports_from_Database)
        Dim novalinha As DataRow = table.NewRow
        novalinha("_rev") = item._rev
        novalinha("export_ID") = item.export_ID
        novalinha("export_version") = item.export_version
        novalinha("targetset_key") = item.targetset_key
        novalinha("screening") = item.screening
        novalinha("method") = item.method
        novalinha("press_name") = item.press_name
        novalinha("machine_type") = item.machine_type
        novalinha("timestamp_export") = item.timestamp_export
        novalinha("timestamp_measure_export") = item.timestamp_measure_export
        novalinha("currentCalibrationType") = item.currentCalibrationType
        ' The raw type code is kept, and this column holds its translated text for display.
        novalinha("currentCalibrationType_desc") = translation.trans(item.currentCalibrationType)
        novalinha("calibrated_current_curve_id") = item.calibrated_current_curve_id
        novalinha("comments") = item.comments
        novalinha("status") = item.status
        table.Rows.Add(novalinha)
    End Sub

    Private Function couchdb_link(caminho As String) As String
        Return My.Settings.CouchDB_serverurl & ":" & My.Settings.CouchDB_serverPort & "/" & caminho
    End Function

    ''' <summary>
    ''' One HTTP call with the Basic-auth header that Dashboard sends; returns the response body.
    ''' </summary>
    Private Function Pedido(metodo As String, link As String, Optional corpo As String = Nothing) As String
        Dim request As HttpWebRequest = CType(WebRequest.Create(link), HttpWebRequest)
        request.Method = metodo
        Dim authInfo As String = Convert.ToBase64String(System.Text.Encoding.[Default].GetBytes("<couchdb-user>" & ":" & "<couchdb-password>"))
        request.Headers("Authorization") = "Basic " & authInfo
        If corpo IsNot Nothing Then
            request.ContentType = "application/json"
            Using writer As New StreamWriter(request.GetRequestStream())
                writer.Write(corpo)
            End Using
        End If
        Using response As WebResponse = request.GetResponse()
            Return New StreamReader(response.GetResponseStream()).ReadToEnd()
        End Using
    End Function

    ''' <summary>
    ''' The message of an error, with the server's status and body (e.g. 409 Conflict
    ''' {"error":"conflict","reason":"Document update conflict"}) when it answered.
    ''' </summary>
    Private Function Texto_erro(ex As Exception) As String
        Dim resposta As HttpWebResponse = If(TypeOf ex Is WebException, CType(ex, WebException).Response, Nothing)
        If resposta Is Nothing Then Return ex.Message
        Return CInt(resposta.StatusCode) & " " & resposta.StatusDescription & " " & New StreamReader(resposta.GetResponseStream()).ReadToEnd().Trim()
    End Function

End Module
