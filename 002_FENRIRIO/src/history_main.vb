' Lists export history records read as JSON, shows them in a grid, and lets the user delete a row
' through a command column or filter rows by text. On load, each token from Read_Json is
' deserialized into a List_Exports_from_Database object and added as a row to a DataTable that
' becomes the grid's data source. A delete refreshes through the same path, clearing and refilling
' that table so the grid's binding stays in place. The search box filters through the table's
' DefaultView, so it depends on DataSource still being that DataTable.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports System.Net
Imports System.Text

Public Class history_main

    ''' <summary>
    ''' Created once and kept for the form's life; after a delete it is cleared and refilled rather
    ''' than replaced, so the binding set in Load stays valid.
    ''' </summary>
    Dim Tabela_History_List_All As New DataTable

    Dim table As New DataTable
    Public public_mensagem_erro_value As String
    ''' <summary>
    ''' The message is stored before InitializeComponent and read in Load, where an empty string
    ''' means no message box is shown.
    ''' </summary>
    Sub New(msg_erro As String)
        public_mensagem_erro_value = msg_erro
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Public Property mensagem_erro() As String
        Get
            Return public_mensagem_erro_value
        End Get
        Set(value As String)
            public_mensagem_erro_value = value
        End Set
    End Property
    Private Sub history_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Main.Label_Top_Panel.Text = "| " & translation.trans("history_main")
        If Len(public_mensagem_erro_value) > 0 Then
            MsgBox(public_mensagem_erro_value)
        End If
        Main.help_current = "tvi_history"

        ' Each returned token is turned back into text and deserialized one by one; the delete
        ' handler repeats this same sequence.
        Dim IList_LD_History_List As IList(Of JToken) = Read_Json("History_List_All", "", "", 200, "")
        Dim resultado_Calibration_Zensavik_History_List As IList(Of List_Exports_from_Database) = New List(Of List_Exports_from_Database)()
        For Each export_token In IList_LD_History_List
            Dim Calibration As List_Exports_from_Database = JsonConvert.DeserializeObject(Of List_Exports_from_Database)(export_token.ToString)
            resultado_Calibration_Zensavik_History_List.Add(Calibration)
        Next

        ' Columns are prepared before any row is added or the table is bound, since the grid
        ' builds its columns from the table.
        functions.Criar_Datatable(Tabela_History_List_All, "history_list")
        For Each item In resultado_Calibration_Zensavik_History_List
            Adicionar_linha_history_list(Tabela_History_List_All, item)
        Next
        RadGridView1.DataSource = Tabela_History_List_All
        RadGridView1.TableElement.TableHeaderHeight = 50

        ' Every column except Delete gets its header from translation keyed by the column name;
        ' the Delete command column keeps its own header.
        For Each col As GridViewDataColumn In Me.RadGridView1.Columns
            Select Case col.Name
                Case "Delete"
                Case Else
                    col.HeaderText = translation.trans(col.Name)
            End Select

        Next
        ' Leaves no row current or selected after binding.
        RadGridView1.CurrentRow = Nothing
        RadGridView1.ClearSelection()


        RadGridView1.Visible = True
        Panel_search.Visible = True
        txt_search.NullText = translation.trans("search")

        label_version.Text = Main.versao_text
        Main.Label_Top_Panel.Text = "| " & translation.trans("tvi_history")
    End Sub

    ''' <summary>
    ''' For user "a" and password "b", "a:b" is encoded with the system default code page and then
    ''' Base64, giving the header value "Basic YTpi".
    ''' </summary>
    Public Sub SetBasicAuthHeader(request As WebRequest, userName As String, userPassword As String)
        Dim authInfo As String = String.Format("{0}:{1}", userName, userPassword)
        authInfo = Convert.ToBase64String(Encoding.Default.GetBytes(authInfo))
        request.Headers("Authorization") = "Basic " + authInfo

    End Sub


    Private Sub RadGridView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RadGridView1.MouseMove

    End Sub

    Private Sub RadGridView1_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RadGridView1.CommandCellClick


        ' Export_ID and _rev are read from the clicked row and passed to Write_Delete_Json; only
        ' the exact result "OK" counts as success, and any other text is shown as the error.
        If MessageBox.Show(translation.trans("question_delete_data"), translation.trans("FENRIRIO"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question).Equals(DialogResult.OK) Then
            Dim IDString As String = CStr(e.Row.Cells("Export_ID").Value)
            Dim RevString As String = CStr(e.Row.Cells("_rev").Value)
            Dim caller_form = "delete_couchdb_id"
            Dim erro As String = Write_Delete_Json(caller_form, "", IDString, RevString)
            If erro = "OK" Then
                MsgBox(translation.trans("data_deleted_success"))
                Dim IList_LD_History_List As IList(Of JToken) = Read_Json("History_List_All", "", "", 200, "")


                Dim resultado_Calibration_Zensavik_History_List As IList(Of List_Exports_from_Database) = New List(Of List_Exports_from_Database)()
                For Each export_token In IList_LD_History_List
                    Dim Calibration As List_Exports_from_Database = JsonConvert.DeserializeObject(Of List_Exports_from_Database)(export_token.ToString)
                    resultado_Calibration_Zensavik_History_List.Add(Calibration)
                Next
                ' Any RowFilter set by the search box stays on DefaultView, so the refilled rows
                ' are still filtered.
                Tabela_History_List_All.Clear()
                For Each item In resultado_Calibration_Zensavik_History_List
                    Adicionar_linha_history_list(Tabela_History_List_All, item)
                Next

                RadGridView1.CurrentRow = Nothing
                RadGridView1.ClearSelection()

            Else
                MsgBox(translation.trans("error_deleting_data_from_database") & vbCrLf & erro)
            End If
        Else

        End If
    End Sub


    Private Sub txt_search_TextChanged(sender As Object, e As EventArgs) Handles txt_search.TextChanged

        ' Grid-level filters are cleared so they don't combine with the DataView filter; blank
        ' text removes the filter entirely.
        RadGridView1.FilterDescriptors.Clear()
        If txt_search.Text.Trim = "" Then
            CType(RadGridView1.DataSource, DataTable).DefaultView.RowFilter = ""
            Exit Sub
        End If
        Dim termo As New StringBuilder
        For Each ch As Char In txt_search.Text.Trim
            ' Wildcard and bracket characters are wrapped in brackets to match literally, and a
            ' quote is doubled inside the quoted literal: "50%" becomes "50[%]", and "O'Neil"
            ' becomes "O''Neil".
            If "[]*%".IndexOf(ch) >= 0 Then
                termo.Append("[").Append(ch).Append("]")
            ElseIf ch = "'"c Then
                termo.Append("''")
            Else
                termo.Append(ch)
            End If
        Next
        ' The escaped term is wrapped in asterisks, so it matches a substring anywhere in any of
        ' the four columns, joined with OR.
        CType(RadGridView1.DataSource, DataTable).DefaultView.RowFilter = String.Format("targetset_key LIKE '{0}' OR press_name LIKE '{0}' OR machine_type LIKE '{0}' OR screening LIKE '{0}' ", "*" & termo.ToString & "*")

    End Sub

    Private Sub RadGridView1_CellPaint(sender As Object, e As GridViewCellPaintEventArgs)

    End Sub

    Private Sub RadGridView1_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.CellFormatting
        ' Each command-column cell is treated as having a RadButtonElement as its first child,
        ' which is colored red.
        If TypeOf e.CellElement.ColumnInfo Is GridViewCommandColumn Then
            Dim button As RadButtonElement = CType(e.CellElement.Children(0), RadButtonElement)
            button.BackColor = System.Drawing.Color.Red
            button.ImageAlignment = ContentAlignment.TopCenter
        End If
    End Sub


    Private Sub RadGridView1_MouseHover(sender As Object, e As EventArgs) Handles RadGridView1.MouseHover

    End Sub

End Class
