' Builds a dashboard grid by joining three CouchDB list-view queries: machines with their
' targetsets, targetset definitions, and export records. On load, Read_Json fetches each query's
' "rows" array over HTTP with Basic authentication, each row is deserialized into its class, and
' nested loops add one DataTable row per matching machine/targetset pair, filled with the matching
' export's method and timestamp. The table is bound to a Telerik grid with an extra command
' column, and clicking it replaces Main's central panel with a TargetSetDet view for that row.
' Typing in the search box narrows the bound table's default view with an escaped LIKE filter.
Imports System.IO
Imports System.Net

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Telerik.WinControls.UI

Public Class Dashboard
    ''' <summary>
    ''' Holds the message passed to the constructor; Dashboard_Load shows it in a message box only
    ''' when it is non-empty.
    ''' </summary>
    Public public_mensagem_erro_value As String
    ''' <summary>
    ''' The message is stored before InitializeComponent; Load fires later, so Dashboard_Load sees
    ''' the stored value.
    ''' </summary>
    Sub New(msg_erro As String)

        public_mensagem_erro_value = msg_erro
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reads and writes the same field, but a value set after Load has run is never shown.
    ''' </summary>
    Public Property mensagem_erro As String
        Get
            Return public_mensagem_erro_value
        End Get
        Set(value As String)
            public_mensagem_erro_value = value
        End Set
    End Property
    ''' <summary>
    ''' Columns are added to this table in Dashboard_Load, so Load must run once per instance:
    ''' adding an existing column name again throws DuplicateNameException.
    ''' </summary>
    Private table As New DataTable()
    Private Sub Dashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Main.Label_Top_Panel.Text = "| " & trans("tvi_dashboard")

        ' Len returns 0 for Nothing, so a null message shows no box.
        If Len(public_mensagem_erro_value) > 0 Then
            MsgBox(public_mensagem_erro_value)
        End If
        Main.help_current = "dashboard"

        'Retrieve json from couch db 
        'targetsets Query
        Dim targetsets As IList(Of JToken) = Read_Json("targetsets")

        'Machines list query
        Dim machines_list As IList(Of JToken) = Read_Json("machines_list")

        'Exports query
        Dim Exports_list As IList(Of JToken) = Read_Json("Exports")


        'Deserialize targetsets query to Targetsets class
        Dim targetsets_list As IList(Of Targetsets) = New List(Of Targetsets)()
        ' Any row whose JSON cannot be deserialized throws and stops the whole load.
        For Each couchentry As JToken In targetsets
            Dim doc As Targetsets = JsonConvert.DeserializeObject(Of Targetsets)(couchentry.ToString())
            targetsets_list.Add(doc)
        Next

        'Deserialize machines_list query to AvailableMachineTargetset class
        Dim machinelist As IList(Of AvailableMachineTargetset) = New List(Of AvailableMachineTargetset)()
        For Each couchentry As JToken In machines_list
            Dim doc As AvailableMachineTargetset = JsonConvert.DeserializeObject(Of AvailableMachineTargetset)(couchentry.ToString())
            machinelist.Add(doc)
        Next

        'Deserialize Exports list query to Exports class
        Dim exportslist As IList(Of Exports) = New List(Of Exports)()
        For Each couchentry As JToken In Exports_list
            Dim doc As Exports = JsonConvert.DeserializeObject(Of Exports)(couchentry.ToString())
            exportslist.Add(doc)
        Next

        'Define datatable used for the datagrid
        table.Columns.Add("machineType")
        table.Columns.Add("machineName")
        table.Columns.Add("targetset")
        table.Columns.Add("Screening")
        table.Columns.Add("Method")
        table.Columns.Add("LastUpdated")

        'Presentation setup
        For Each machine As AvailableMachineTargetset In machinelist
            Dim machineType As String = machine.machine_type
            Dim machineName As String = machine.machine_name

            ' A targetset key with no matching definition adds no row, and a key matching two
            ' definitions adds two.
            For Each value_targetset As TargetTargetset In machine.targetsets

                Dim targetset_value As String = value_targetset.targetset_key
                For Each targetset As Targetsets In targetsets_list
                    If targetset.targetset_key = targetset_value Then
                        Dim screening As String = targetset.screening
                        Dim timestamp_value As DateTime = Nothing
                        Dim method As String = ""
                        ' The loop never exits early, so the last matching export wins. For
                        ' machine P1, targetset A and screening S with exports A/P1/S/X then
                        ' A/P1/S/Y, the method becomes Y. With no match, method stays empty and
                        ' the timestamp stays DateTime.MinValue.
                        For Each export As Exports In exportslist
                            ' And, not AndAlso, so all three comparisons are always evaluated.
                            If export.targetset_key = targetset_value And export.press_name = machineName And export.screening = screening Then
                                timestamp_value = export.timestamp_export
                                method = export.method
                            End If
                        Next

                        Dim row As DataRow = table.NewRow()

                        row("machineType") = machineType
                        row("machineName") = machineName
                        row("targetset") = targetset_value
                        row("Screening") = screening
                        row("Method") = method
                        ' The columns were added without a type, so they are String columns and
                        ' the DateTime is stored as its text.
                        row("LastUpdated") = timestamp_value
                        table.Rows.Add(row)


                    End If
                Next

            Next

        Next


        'Presentation

        RadGridView1.DataSource = table
        RadGridView1.TableElement.TableHeaderHeight = 50

        ' Added after the six bound columns, so it becomes column index 6.
        Dim commandColumn As New GridViewCommandColumn

        commandColumn.HeaderText = ""
        commandColumn.AllowSort = False
        commandColumn.Image = My.Resources.Resources.open
        commandColumn.ImageAlignment = System.Drawing.ContentAlignment.TopCenter
        RadGridView1.Columns.Add(commandColumn)

        ' Indices 0 to 5 follow the order the DataTable columns were added in Dashboard_Load.
        RadGridView1.Columns(0).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(0).HeaderText = trans("machine_type")
        RadGridView1.Columns(1).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(1).HeaderText = trans("machine_name")
        RadGridView1.Columns(2).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(2).HeaderText = trans("targetset")
        RadGridView1.Columns(3).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(3).HeaderText = trans("screening")
        RadGridView1.Columns(5).Width = 40
        RadGridView1.Columns(4).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(4).HeaderText = trans("method")
        RadGridView1.Columns(5).Width = 60
        RadGridView1.Columns(5).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        RadGridView1.Columns(5).HeaderText = trans("imported_date")
        RadGridView1.Columns(6).MinWidth = 40
        RadGridView1.Columns(6).Width = 40

        ' Clears the current row so no row appears selected when the grid first shows.
        RadGridView1.CurrentRow = Nothing
        RadGridView1.ClearSelection()

        RadGridView1.Visible = True
        Panel_search.Visible = True
        txt_search.NullText = trans("search")

        label_version.Text = Main.versao_text

        Main.Label_Top_Panel.Text = "| " & trans("tvi_dashboard")
    End Sub


    ''' <summary>
    ''' Builds "user:password", encodes it with Encoding.Default (the system ANSI code page) and
    ''' Base64, and sets it as an HTTP Basic Authorization header.
    ''' </summary>
    Sub SetBasicAuthHeader(ByVal request As WebRequest, ByVal userName As String, ByVal userPassword As String)
        Dim authInfo As String = userName & ":" & userPassword
        authInfo = Convert.ToBase64String(System.Text.Encoding.[Default].GetBytes(authInfo))
        request.Headers("Authorization") = "Basic " & authInfo
    End Sub

    ''' <summary>
    ''' The query name picks one of three URLs. An unknown name leaves link as Nothing, so
    ''' WebRequest.Create throws.
    ''' </summary>
    Private Function Read_Json(Query As String) As IList(Of JToken)
        Dim link As String
        Dim couchdb_address As String = My.Settings.CouchDB_serverurl
        Dim couchdb_port As String = My.Settings.CouchDB_serverPort
        If Query = "targetsets" Then
            ' The targetset database name comes from Main.move_targetset_dataset. The other two
            ' queries use a fixed database.
            link = couchdb_address & ":" & couchdb_port & "/" & Main.move_targetset_dataset & "/_design/config/_list/print_standard/targetsets_inks?include_docs=true"
        ElseIf Query = "machines_list" Then
            link = couchdb_address & ":" & couchdb_port & "/inkzone-ctp-export/_design/ctp/_list/all/settings?group=true"
        ElseIf Query = "Exports" Then
            link = couchdb_address & ":" & couchdb_port & "/inkzone-ctp-export/_design/ctp/_list/current/state?include_docs=true "
        End If

        Dim request As HttpWebRequest
        Dim response As HttpWebResponse = Nothing
        request = CType(WebRequest.Create(link), HttpWebRequest)
        SetBasicAuthHeader(request, "<couchdb-user>", "<couchdb-password>")
        ' GetResponse throws a WebException for an error status or an unreachable server, and
        ' Dashboard_Load does not catch it.
        response = CType(request.GetResponse, HttpWebResponse)
        Dim reader As StreamReader = New StreamReader(response.GetResponseStream())
        Dim rawresp = reader.ReadToEnd()
        response.Close()
        ' The body must be a JSON object with a "rows" array. Without "rows", o("rows") is Nothing
        ' and the next line throws.
        Dim o As JObject = JObject.Parse(rawresp)
        Dim result As IList(Of JToken) = o("rows").Children().ToList

        Return result
    End Function

    ''' <summary>
    ''' Cells are read by the DataTable column names, so renaming a column in Dashboard_Load must be
    ''' matched here.
    ''' </summary>
    Private Sub RadGridView1_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles RadGridView1.CommandCellClick

        Dim targetset_name As String
        targetset_name = e.Row.Cells("targetset").Value
        Dim machine_name As String
        machine_name = e.Row.Cells("machineName").Value
        Dim machine_type As String
        machine_type = e.Row.Cells("machineType").Value
        Dim Screening As String
        Screening = e.Row.Cells("Screening").Value
        Dim Method As String
        Method = e.Row.Cells("method").Value

        ' Clearing the panel removes this dashboard, so the detail view replaces it rather than
        ' stacking on top.
        Main.Panel_central.Controls.Clear()

        Main.Label_Top_Panel.Text = "| " & targetset_name

        Main.Panel_central.Controls.Add(New TargetSetDet(machine_name, targetset_name, machine_type, Screening, Method))

        Main.Label_Top_Panel.Visible = True
        For Each obj As Control In Main.Panel_central.Controls
            ' Only a control whose Name is "TargetSetDet" is docked to fill the panel; any other
            ' control keeps its own size.
            If obj.Name = "TargetSetDet" Then
                obj.Dock = DockStyle.Fill

            End If
        Next
    End Sub


    Private Sub txt_search_TextChanged(sender As Object, e As EventArgs) Handles txt_search.TextChanged

        ' Clears any grid-level filters so only the DataView RowFilter set below narrows the rows.
        RadGridView1.FilterDescriptors.Clear()

        Dim searchvalue As String = txt_search.Text.Trim()
        ' Trim never returns Nothing, so the filter is rewritten on every keystroke. Typing "ab"
        ' gives "targetset LIKE '*ab*' OR …", a substring match on three columns; Screening and
        ' Method are not searched.
        If (Not searchvalue Is Nothing) Then
            CType(RadGridView1.DataSource, DataTable).DefaultView.RowFilter = String.Format("targetset LIKE '{0}' OR machineName LIKE '{0}' OR machineType LIKE '{0}' ", "*" & EscapeLikeValue(searchvalue) & "*")

        End If
    End Sub

    ''' <summary>
    ''' Makes user text literal inside a DataColumn LIKE expression.
    ''' </summary>
    Private Function EscapeLikeValue(value As String) As String
        ' Nothing yields an empty string.
        If value Is Nothing Then
            Return ""
        End If
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                ' Bracketing makes these characters match literally, so "50%" becomes "50[%]".
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                ' Doubling the quote keeps it inside the quoted literal, so "O'Neil" becomes
                ' "O''Neil".
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function
End Class
