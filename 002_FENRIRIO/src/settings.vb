' Lets the user view, edit and save the application's stored settings, and shows whether the
' configured database can be reached. Settings_Load translates the labels, copies each My.Settings
' value into its control and runs a connection test. RadButton1_Click validates the inputs, writes
' them back with My.Settings.Save and tests again. load_completo gates every connection test so
' that none runs before the URL and port boxes hold the stored values. Load, save and cancel also
' enable or disable Main's reports and history buttons by the test result, while leaving the URL
' or port box only updates the status label.
Imports System.Security.Cryptography
Imports Microsoft.WindowsAPICodePack.Dialogs
Imports System.IO
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Class Settings

    ''' <summary>
    ''' Stays False until Settings_Load has filled the controls; every handler that tests the
    ''' connection checks it first.
    ''' </summary>
    Public load_completo As Boolean = False


    Public Sub scale_parent(ByVal W As Integer, ByVal H As Integer)

        Me.Width = W
        Me.Height = H

    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Both Main toggles are switched off and Main.help_current is set before any control is
    ''' filled, so they change even if a later step throws.
    ''' </summary>
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Main.btn_reports.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Main.btn_history.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
        Main.help_current = "settings"


        'Traduzir
        Me.Group_Database.Text = translation.trans("database")
        Me.lbl_url.Text = translation.trans("url") & ":"
        Me.lbl_port.Text = translation.trans("port") & ":"
        Me.lbl_status_tit.Text = translation.trans("status") & ":"

        Me.Group_Access.Text = translation.trans("access_to_settings")
        Me.lbl_password_1.Text = translation.trans("password") & ":"
        Me.lbl_password_2.Text = translation.trans("password") & ":"

        Me.Group_Chart_Colors.Text = translation.trans("charts_line_colors")
        Me.lbl_target.Text = translation.trans("target") & ":"
        Me.lbl_tolerances.Text = translation.trans("tolerances") & ":"
        Me.lbl_calibration_old.Text = translation.trans("calibration_old") & ":"
        Me.lbl_calibration_new.Text = translation.trans("calibration_new") & ":"

        Me.Group_Export.Text = translation.trans("export_settings")
        Me.lbl_format.Text = translation.trans("format") & ":"
        Me.lbl_path.Text = translation.trans("path") & ":"

        Me.Group_Language.Text = translation.trans("language")

        Me.label_version.Text = Main.versao_text


        Me.txt_database_url.Text = My.Settings.CouchDB_serverurl
        Me.txt_database_port.Text = My.Settings.CouchDB_serverPort

        ' Both password boxes receive the same stored value, so saving without editing them passes
        ' the matching check in RadButton1_Click.
        Me.txt_password_1.Text = My.Settings.Settings_password
        Me.txt_password_2.Text = My.Settings.Settings_password


        Me.color_target.Value = argb_string_to_color(My.Settings.color_target)
        Me.color_tolerances.Value = argb_string_to_color(My.Settings.color_tolerances)
        Me.color_calibration_old.Value = argb_string_to_color(My.Settings.color_calibration_old)
        Me.color_calibration_new.Value = argb_string_to_color(My.Settings.color_calibration_new)


        ' Only rows whose Active column equals the string "true" are offered; Desc is shown and ID
        ' is kept in Tag, and the Tag is what gets saved as export_format.
        For Each row As DataRow In Main.export_formats.Rows

            If row.Item("Active") = "true" Then
                Dim item As New Telerik.WinControls.UI.RadListDataItem()
                item.Text = row.Item("Desc")
                item.Tag = row.Item("ID")
                Me.drop_format.Items.Add(item)
            End If

        Next


        ' Selects the item whose Tag equals the stored export_format; if none matches, nothing is
        ' selected and a later save stops at the export_format_not_defined check.
        For Each item As Telerik.WinControls.UI.RadListDataItem In Me.drop_format.Items()
            If item.Tag = My.Settings.export_format Then
                item.Selected = True
            Else
                item.Selected = False
            End If
        Next


        ' No items are added to drop_language here; this loop only selects, by Tag, among the
        ' items the dropdown already holds.
        For Each item As Telerik.WinControls.UI.RadListDataItem In Me.drop_language.Items()
            If item.Tag = My.Settings.language Then
                item.Selected = True
            Else
                item.Selected = False
            End If
        Next


        Me.txt_export_path.Text = My.Settings.export_folder


        ' The flag is set just before the test below, so that If always passes when reached from
        ' Settings_Load.
        load_completo = True


        If load_completo Then

            Me.label_connection_test.Text = translation.trans("checking_connection")
            Me.label_connection_test.ForeColor = Color.Orange

            ' Any result other than "OK" is treated as a failure, and its text is shown in
            ' parentheses after the translated "disconnected" label.
            Dim teste As String = Verify_database_connection(Me.txt_database_url.Text, Me.txt_database_port.Text)

            If teste = "OK" Then
                Me.label_connection_test.Text = translation.trans("connected") & "                                                             "
                Me.label_connection_test.ForeColor = Color.Green
                Main.btn_reports.Enabled = True
                Main.btn_history.Enabled = True
            Else
                Me.label_connection_test.Text = translation.trans("disconnected") & " (" & teste & ")"
                Me.label_connection_test.ForeColor = Color.Red
                Main.btn_reports.Enabled = False
                Main.btn_history.Enabled = False
            End If

        End If


    End Sub
    ''' <summary>
    ''' Save path: the checks run in the order written and stop at the first failure with a message,
    ''' so nothing is stored unless every check passes.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click


        Dim failed_validation As String = translation.trans("settings_verify_targetcolor")


        If Me.txt_password_1.Text <> Me.txt_password_2.Text Then
            MessageBox.Show(translation.trans("settings_verify_password"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If

        ' IsInt accepts only text that parses to an integer above zero, so "5984" passes while "",
        ' "0", "-1" and "abc" are all rejected.
        If IsInt(Me.txt_database_port.Text) = False Then
            MessageBox.Show(translation.trans("settings_verify_port"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If


        If Len(Me.txt_database_url.Text) < 10 Then
            MessageBox.Show(translation.trans("settings_verify_url"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If


        ' Color.IsEmpty is true only for a Color holding no value, so any picked colour, including
        ' black or a transparent one, passes.
        If Me.color_target.Value.IsEmpty Then
            MessageBox.Show(translation.trans("settings_verify_targetcolor"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If


        If Me.color_tolerances.Value.IsEmpty Then
            MessageBox.Show(translation.trans("settings_verify_tolerancescolor"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If

        If Me.color_calibration_old.Value.IsEmpty Then
            MessageBox.Show(translation.trans("settings_verify_calibration_old"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If


        If Me.color_calibration_new.Value.IsEmpty Then
            MessageBox.Show(translation.trans("settings_verify_calibration_new"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If

        If Me.drop_format.SelectedItem Is Nothing Then
            MessageBox.Show(translation.trans("export_format_not_defined"), translation.trans("validation_failed"), MessageBoxButtons.OK)
            Exit Sub
        End If


        ' Reached only after all checks have passed; from here the form's values replace the
        ' stored ones.
        My.Settings.CouchDB_serverurl = Me.txt_database_url.Text
        My.Settings.CouchDB_serverPort = Me.txt_database_port.Text


        My.Settings.Settings_password = Me.txt_password_1.Text


        ' Colours are stored as strings through color_to_argb_string, the counterpart of
        ' argb_string_to_color used in Settings_Load.
        My.Settings.color_target = color_to_argb_string(Me.color_target.Value)
        My.Settings.color_tolerances = color_to_argb_string(Me.color_tolerances.Value)
        My.Settings.color_calibration_old = color_to_argb_string(Me.color_calibration_old.Value)
        My.Settings.color_calibration_new = color_to_argb_string(Me.color_calibration_new.Value)


        ' The language dropdown needs a selected item here. SelectedItem is Nothing when none is selected.
        My.Settings.export_format = Me.drop_format.SelectedItem.Tag
        My.Settings.export_folder = Me.txt_export_path.Text
        My.Settings.language = Me.drop_language.SelectedItem.Tag

        ' Nothing written above persists beyond this session until Save runs; the assignments
        ' alone only change the in-memory values.
        My.Settings.Save()


        ' Tests the connection with the values just saved; only on success does it go on to
        ' Main.ir_para_dashboard.
        If load_completo Then

            Me.label_connection_test.Text = translation.trans("checking_connection")
            Me.label_connection_test.ForeColor = Color.Orange

            Dim teste As String = Verify_database_connection(Me.txt_database_url.Text, Me.txt_database_port.Text)

            If teste = "OK" Then
                Me.label_connection_test.Text = translation.trans("connected") & "                                                             "
                Me.label_connection_test.ForeColor = Color.Green
                Main.btn_reports.Enabled = True
                Main.btn_history.Enabled = True

                Main.ir_para_dashboard(Nothing)

            Else
                Me.label_connection_test.Text = translation.trans("disconnected") & " (" & teste & ")"
                Me.label_connection_test.ForeColor = Color.Red
                Main.btn_reports.Enabled = False
                Main.btn_history.Enabled = False

            End If

        End If


    End Sub

    ''' <summary>
    ''' Len(value) is 0 for Nothing or an empty string, which leaves number at 0; a failed TryParse
    ''' also leaves it at 0, so both return False. "8080" parses to 8080 and returns True, while
    ''' "12.5" fails the parse and returns False.
    ''' </summary>
    Public Function IsInt(ByVal value As Object) As Boolean
        Dim number As Integer
        If Len(value) > 0 Then
            Integer.TryParse(CStr(value), number)
        Else
            number = 0
        End If
        If number > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Cancel writes no settings, but it tests the connection with whatever the URL and port boxes
    ''' show, including unsaved edits, and goes to the dashboard if that test succeeds.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click


        If load_completo Then

            Me.label_connection_test.Text = translation.trans("checking_connection")
            Me.label_connection_test.ForeColor = Color.Orange

            Dim teste As String = Verify_database_connection(Me.txt_database_url.Text, Me.txt_database_port.Text)

            If teste = "OK" Then
                Me.label_connection_test.Text = translation.trans("connected") & "                                                             "
                Me.label_connection_test.ForeColor = Color.Green
                Main.btn_reports.Enabled = True
                Main.btn_history.Enabled = True
                Main.ir_para_dashboard(Nothing)
            Else
                Me.label_connection_test.Text = translation.trans("disconnected") & " (" & teste & ")"
                Me.label_connection_test.ForeColor = Color.Red
                Main.btn_reports.Enabled = False
                Main.btn_history.Enabled = False
            End If

        End If


    End Sub

    ''' <summary>
    ''' The picker opens at the folder currently in the path box and replaces that text only when
    ''' the user confirms; the new path is stored only when the form is saved.
    ''' </summary>
    Private Sub btn_select_folder_Click(sender As Object, e As EventArgs) Handles btn_select_folder.Click

        Dim dialog = New CommonOpenFileDialog()
        dialog.InitialDirectory = Me.txt_export_path.Text
        dialog.IsFolderPicker = True
        dialog.Title = translation.trans("select_folder")

        ' Cancelling the dialog keeps the previous path text, and the dialog is disposed in either
        ' case.
        If dialog.ShowDialog() = CommonFileDialogResult.Ok Then
            Me.txt_export_path.Text = dialog.FileName
        End If
        dialog.Dispose()


    End Sub


    ''' <summary>
    ''' Gives feedback on an edited, unsaved URL; unlike load, save and cancel, it does not touch
    ''' Main's reports and history buttons.
    ''' </summary>
    Private Sub txt_database_url_Leave(sender As Object, e As EventArgs) Handles txt_database_url.Leave

        If load_completo Then

            Me.label_connection_test.Text = translation.trans("checking_connection")
            Me.label_connection_test.ForeColor = Color.Orange

            Dim teste As String = Verify_database_connection(Me.txt_database_url.Text, Me.txt_database_port.Text)

            If teste = "OK" Then
                Me.label_connection_test.Text = translation.trans("connected") & "                                                             "
                Me.label_connection_test.ForeColor = Color.Green
            Else
                Me.label_connection_test.Text = translation.trans("disconnected") & " (" & teste & ")"
                Me.label_connection_test.ForeColor = Color.Red
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same test as for the URL box, run with the current URL text and the port text just left.
    ''' </summary>
    Private Sub txt_database_port_Leave(sender As Object, e As EventArgs) Handles txt_database_port.Leave

        If load_completo Then

            Me.label_connection_test.Text = translation.trans("checking_connection")
            Me.label_connection_test.ForeColor = Color.Orange

            Dim teste As String = Verify_database_connection(Me.txt_database_url.Text, Me.txt_database_port.Text)

            If teste = "OK" Then
                Me.label_connection_test.Text = translation.trans("connected") & "                                                             "
                Me.label_connection_test.ForeColor = Color.Green
            Else
                Me.label_connection_test.Text = translation.trans("disconnected") & " (" & teste & ")"
                Me.label_connection_test.ForeColor = Color.Red
            End If

        End If

    End Sub

    Private Sub txt_database_url_TextChanged(sender As Object, e As EventArgs) Handles txt_database_url.TextChanged

    End Sub
End Class
