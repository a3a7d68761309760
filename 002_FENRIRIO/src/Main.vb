Public Class Main

    ''' <summary>
    ''' The help topic of the screen on show; each screen sets it when it loads.
    ''' </summary>
    Public help_current As String
    Public versao_text As String
    ''' <summary>
    ''' Database that holds the target sets.
    ''' </summary>
    Public move_targetset_dataset As String = "inkzone-targetsets"
    ''' <summary>
    ''' The formats that SelmeVex.FENRIRIO_Convert.Convert writes, offered by Settings.
    ''' </summary>
    Public export_formats As New DataTable

    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        versao_text = String.Format(trans("version") & " {0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        export_formats.Columns.Add("ID")
        export_formats.Columns.Add("Desc")
        export_formats.Columns.Add("Active")
        export_formats.Rows.Add("TXT", "Curves text (.txt)", "true")
        btn_reports.Text = trans("tvi_dashboard")
        btn_history.Text = trans("tvi_history")
        btn_settings.Text = trans("settings")
    End Sub

    ''' <summary>
    ''' Without a database the dashboard cannot load, so the user is taken to Settings instead.
    ''' </summary>
    Private Sub Main_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim teste As String = Verify_database_connection(My.Settings.CouchDB_serverurl, My.Settings.CouchDB_serverPort)
        If teste = "OK" Then
            ir_para_dashboard(Nothing)
        Else
            btn_reports.Enabled = False
            btn_history.Enabled = False
            Label_Top_Panel.Text = "| " & trans("disconnected") & " (" & teste & ")"
            ir_para_settings()
        End If
    End Sub

    Public Sub ir_para_dashboard(msg As String)
        mostrar(New Dashboard(msg))
        btn_reports.ToggleState = ToggleState.On
        btn_history.ToggleState = ToggleState.Off
    End Sub

    ''' <summary>
    ''' Settings open only after the Login dialog accepts the password.
    ''' </summary>
    Public Sub ir_para_settings()
        If Login.ShowDialog() = DialogResult.OK Then
            Label_Top_Panel.Text = "| " & trans("settings")
            mostrar(New Settings)
        End If
    End Sub

    Private Sub mostrar(ecra As UserControl)
        Panel_central.Controls.Clear()
        ecra.Dock = DockStyle.Fill
        Panel_central.Controls.Add(ecra)
    End Sub

    Private Sub btn_reports_Click(sender As Object, e As EventArgs) Handles btn_reports.Click
        ir_para_dashboard(Nothing)
    End Sub

    Private Sub btn_history_Click(sender As Object, e As EventArgs) Handles btn_history.Click
        mostrar(New history_main(Nothing))
        btn_reports.ToggleState = ToggleState.Off
        btn_history.ToggleState = ToggleState.On
    End Sub

    Private Sub btn_settings_Click(sender As Object, e As EventArgs) Handles btn_settings.Click
        ir_para_settings()
    End Sub
End Class
