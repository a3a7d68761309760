''' <summary>
''' One test a job, each started from Main as the program starts it, against the running server.
''' </summary>
Public Class JobTests

    ''' <summary>
    ''' Read and written by several tests. A test that changes it puts the value back, or saves it,
    ''' before it ends, so tests that run later see the values they expect.
    ''' </summary>
    Private ReadOnly config As Global.FENRIRIO.My.MySettings = Global.FENRIRIO.My.Settings

    <Fact>
    Sub Dashboard_lists_press_and_target_set_with_the_last_export_and_search_narrows_it()
        ' The press name returned here is the key that every later lookup and search in this test
        ' uses.
        Dim press = Novo_job(12)
        Nova_medicao(press, New JArray, "2026-12-05T08:00:00", "Newest")
        ' A second target set of the press (a copy of the first), listed after the first, without any export.
        Dim ts2 = CType(JObject.Parse(Couch("GET", "inkzone-targetsets/_all_docs?include_docs=true"))("rows").Select(Function(r) r("doc")).First(Function(t) t.Value(Of String)("targetset_key") = press & " TS"), JObject)
        ' With _id and _rev removed, the POST creates a new target set document instead of
        ' clashing with the copied one.
        ts2.Remove("_id") : ts2.Remove("_rev") : ts2("targetset_key") = press & " TS2"
        Couch("POST", "inkzone-targetsets", ts2.ToString)
        ' This settings document ties the press, machine type Offset and TS2 together. The
        ' dashboard is expected to list that link as the press's second row.
        Couch("POST", "inkzone-ctp-export", New JObject From {{"_id", "zz" & press}, {"type", "settings"}, {"machine_name", press}, {"machine_type", "Offset"}, {"targetset_key", press & " TS2"}}.ToString)
        Com_main(Sub(m)
                     Dim d = CType(m.Panel_central.Controls(0), Dashboard)
                     ' DataTable.Select takes a filter expression, so the press name is quoted as
                     ' a string literal.
                     Dim linhas = CType(d.RadGridView1.DataSource, DataTable).Select("machineName = '" & press & "'")
                     Assert.Equal(2, linhas.Length)
                     Assert.Equal({"Offset", press & " TS", "AM 175", "Newest"}, {linhas(0)("machineType"), linhas(0)("targetset"), linhas(0)("Screening"), linhas(0)("Method")})
                     Assert.Equal(New DateTime(2026, 12, 5, 8, 0, 0), CDate(linhas(0)("LastUpdated")))
                     ' This target set has no export, so Method is an empty string and LastUpdated
                     ' must differ from the measurement time.
                     Assert.Equal({press & " TS2", ""}, {linhas(1)("targetset"), linhas(1)("Method").ToString})
                     Assert.NotEqual(New DateTime(2026, 12, 5, 8, 0, 0), CDate(linhas(1)("LastUpdated")))
                     ' The trailing space must not stop the match, and only the TS2 row should
                     ' remain.
                     d.txt_search.Text = press & " TS2 "
                     Assert.Equal(1, d.RadGridView1.RowCount)
                     ' Clicking the last column of row 0 opens that row's job. Because Method is
                     ' empty, the label ends in "- ".
                     Clicar(d.RadGridView1, d.RadGridView1.Columns.Count - 1, 0)
                     Assert.Equal(press & " TS2 - AM 175 - ", m.Panel_central.Controls.OfType(Of TargetSetDet).Single.label_Targetset_value.Text)
                 End Sub)
    End Sub

    <Fact>
    Sub Opening_a_row_shows_the_job_and_computes_the_new_curves()
        Dim press = Novo_job(20)
        Com_main(Sub(m)
                     Dim job = Abrir_job(m, press)
                     Assert.Equal(press & " (Offset)", job.label_Machine_value.Text)
                     Assert.Equal({"50", "51", "1.4", "1.5"}, {job.label_C_t_l.Text, job.label_K_m_l_Sum.Text, job.label_M_m_density.Text, job.label_Y_m_deltaE.Text})
                     Assert.Equal(New DateTime(2026, 12, 1, 10, 0, 0), job.Public_M_DateS)
                     ' Assert.Same checks that the grid is bound to the job's own DataTable, not a
                     ' copy. Edits to tabela_K therefore show in Grid_K.
                     Assert.Same(job.tabela_K, job.Grid_K.DataSource)
                     Assert.Equal(8, job.Grafico_SUM_Y.Series.Count)
                     ' Linear: the target 60 at X = 50 is printed (x + 20) from x = 40.
                     Dim linha = job.tabela_C.Select("X = 50")(0)
                     ' YCTP_OUT_REL is YCTP_OUT minus X: 40 − 50 = −10.
                     Assert.Equal({50.0, 40.0, -10.0}, {linha("YCTP_IN"), linha("YCTP_OUT"), linha("YCTP_OUT_REL")})
                 End Sub)
    End Sub

    <Fact>
    Sub An_option_unchecked_on_one_tab_is_hidden_and_unchecked_on_every_tab()
        Dim press = Novo_job(12)
        Com_main(Sub(m)
                     Dim job = Abrir_job(m, press)
                     job.Barra.SelectedPage = job.C
                     ' Unchecking "measurements" on the C tab must reach every chart. The item is
                     ' tied to the YM_REL series, which is hidden in all eight charts.
                     job.ListBox_Chart_C.Items.First(Function(i) i.Tag = "measurements").CheckState = ToggleState.Off
                     For Each g In {job.Grafico_C, job.Grafico_M, job.Grafico_Y, job.Grafico_K, job.Grafico_SUM_C, job.Grafico_SUM_M, job.Grafico_SUM_Y, job.Grafico_SUM_K}
                         Assert.False(g.Series.First(Function(s) s.ValueMember = "YM_REL").IsVisible)
                     Next
                     For Each lista In {job.ListBox_Chart_M, job.ListBox_Chart_Y, job.ListBox_Chart_K, job.ListBox_Chart_Sum}
                         Assert.Equal(ToggleState.Off, lista.Items.First(Function(i) i.Tag = "measurements").CheckState)
                     Next
                     job.Barra.SelectedPage = job.M
                     ' On the tables side, the "target" item is tied to the YT column.
                     job.ListBox_Table_M.Items.First(Function(i) i.Tag = "target").CheckState = ToggleState.Off
                     For Each grid In {job.Grid_C, job.Grid_M, job.Grid_Y, job.Grid_K}
                         Assert.False(grid.Columns("YT").IsVisible)
                     Next
                     For Each lista In {job.ListBox_Table_C, job.ListBox_Table_Y, job.ListBox_Table_K}
                         Assert.Equal(ToggleState.Off, lista.Items.First(Function(i) i.Tag = "target").CheckState)
                     Next
                 End Sub)
    End Sub

    <Fact>
    Sub Edit_calibration_takes_the_manual_values_typed_and_opens_again_on_the_last_export_of_the_next_job()
        ' Only com_export gets a saved export. That difference is why the same dialog starts on
        ' Linear for one job and on last_updated for the other.
        Dim press = Novo_job(20), com_export = Novo_job(20)
        Guardar_export(com_export, "2026-12-02T00:00:00", 4)
        ' As used in these tests, dialogos.acao acts on the form that is opened, textos collects
        ' the messages shown, and resposta is the answer given to questions.
        Using dialogos As New Dialogos
            dialogos.acao = Sub(f)
                                Dim editar = CType(f, EditCalibration)
                                ' Without exports the user cannot pick History from the list: the choice stays Linear.
                                Dim tipos = editar.drop_tipo_calibracao.Items
                                ' This sets the inner ComboBox index the way a user would. That is
                                ' why the assertion that follows can show the control refusing
                                ' History.
                                editar.drop_tipo_calibracao.Controls.OfType(Of ComboBox).Single.SelectedIndex = tipos.IndexOf(tipos.First(Function(i) i.Tag = "history"))
                                Assert.Equal("linear", editar.drop_tipo_calibracao.SelectedItem.Tag)
                                tipos.First(Function(i) i.Tag = "manual").Selected = True
                                Assert.True(editar.Grid_Manual.Visible)
                                For Each linha As DataGridViewRow In editar.Grid_Manual.Rows
                                    linha.Cells("C_YManual").Value = linha.Cells("X").Value + 2
                                Next
                                editar.OK_Button.PerformClick()
                            End Sub
            Com_main(Sub(m)
                         Dim job = Abrir_job(m, press)
                         job.btn_edit_old.PerformClick()
                         Assert.Equal({"manual", "Manual"}, {job.Calibration_Old_Tipo, job.label_Sum_Old_Curve.Text})
                         ' x = 40 as with linear, where the old curve now gives 42.
                         Dim linha = job.tabela_C.Select("X = 50")(0)
                         Assert.Equal({52.0, 42.0}, {linha("YCTP_IN"), linha("YCTP_OUT")})
                         ' The same dialog, opened on a job with an export, starts on its last export.
                         Dim visto As Object() = Nothing
                         ' Reassigning acao changes what happens in the next dialog. visto records
                         ' the type it opened on and the history value at X = 50.
                         dialogos.acao = Sub(f)
                                             Dim editar = CType(f, EditCalibration)
                                             visto = {editar.drop_tipo_calibracao.SelectedItem.Tag, editar.Grid_Histórico.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("X").Value = 50).Cells("C_Yhistory").Value}
                                             editar.OK_Button.PerformClick()
                                         End Sub
                         ' Goes back to the list before opening the second job.
                         Clicar(m.btn_reports)
                         job = Abrir_job(m, com_export)
                         job.btn_edit_old.PerformClick()
                         Assert.Empty(dialogos.textos)
                         ' The history value at X = 50 is 54, which is the last argument of
                         ' Guardar_export (4) added to 50. RulesTests follows the same pattern: 3
                         ' gives 53 and 6 gives 56.
                         Assert.Equal({"last_updated", 54.0}, visto)
                         Assert.Equal("last_updated", job.Calibration_Old_Tipo)
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Export_saves_the_record_writes_the_converted_curves_and_becomes_the_old_calibration()
        Dim press = Novo_job(20, "Black")
        Dim pasta = IO.Path.Combine(IO.Path.GetTempPath(), "fenririo-" & press)
        IO.Directory.CreateDirectory(pasta)
        config.export_folder = pasta
        Using dialogos As New Dialogos
            Com_main(Sub(m)
                         ' The export is complete before it opens the folder; with no desktop to open
                         ' it in (Xvfb), Mono throws there.
                         Dim falha = Record.Exception(Sub() Abrir_job(m, press).btn_Export.PerformClick())
                         ' Any exception other than Win32Exception fails the test. Its text
                         ' becomes the assertion message.
                         Assert.True(falha Is Nothing OrElse TypeOf falha Is ComponentModel.Win32Exception, falha?.ToString)
                         Assert.Equal({trans("files_exported_success")}, dialogos.textos)
                         ' Exports are placed under "<press> (Offset)/<target set>_<screening>"
                         ' inside the export folder.
                         Dim ficheiro = IO.Directory.GetFiles(IO.Path.Combine(pasta, press & " (Offset)", press & " TS_AM 175")).Single
                         Assert.StartsWith(press & "-" & press & " TS_AM 175 ", IO.Path.GetFileName(ficheiro))
                         ' The sequence follows the column order of Export: X 50, YT 60, YT_REL
                         ' 10, YM 70, YM_REL 20, YCTP_OUT 40, YCTP_OUT_REL −10. Each _REL value is
                         ' its value minus 50.
                         Assert.Contains("50" & vbTab & "60" & vbTab & "10" & vbTab & "70" & vbTab & "20" & vbTab & "40" & vbTab & "-10", IO.File.ReadAllText(ficheiro))

                         ' Opened again, the job takes this export as its old calibration, and a new
                         ' export asks first, since the measurement is older than that export.
                         m.ir_para_dashboard(Nothing)
                         Dim job = Abrir_job(m, press)
                         Assert.Equal("last_updated", job.Calibration_Old_Tipo)
                         ' The exported YCTP_OUT of 40 at X = 50 comes back as YCTP_IN once this
                         ' export is the old calibration.
                         Assert.Equal(40.0, job.tabela_C.Select("X = 50")(0)("YCTP_IN"))
                         dialogos.textos.Clear()
                         dialogos.resposta = DialogResult.Cancel
                         job.btn_Export.PerformClick()
                         Assert.Single(dialogos.textos)
                         Assert.StartsWith(trans("measure_data_older_than_old_calibration"), dialogos.textos(0))
                         Assert.Single(IO.Directory.GetFiles(IO.Path.GetDirectoryName(ficheiro)))
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub History_lists_saved_exports_searches_and_deletes_one_after_the_confirm()
        ' A fresh press name and id let the search match only this record, even when other runs
        ' have left exports behind.
        Dim press = "Press " & Guid.NewGuid.ToString("N")
        Dim id = Guid.NewGuid
        Assert.Equal("OK", Write_Json("export_couchdb", JsonConvert.SerializeObject(New Export_to_couch With {
            .export_ID = id, .press_name = press, .targetset_key = "TS", .screening = "AM", .timestamp_export = Now, .currentCalibrationType = "linear"})))
        ' An export without press, target set, machine type or screening.
        Assert.Equal("OK", Write_Json("export_couchdb", JsonConvert.SerializeObject(New Export_to_couch With {.export_ID = Guid.NewGuid, .timestamp_export = Now, .currentCalibrationType = "linear"})))
        Using dialogos As New Dialogos
            Com_main(Sub(m)
                         Clicar(m.btn_history)
                         Dim historia = CType(m.Panel_central.Controls(0), history_main)
                         Dim tabela = CType(historia.RadGridView1.DataSource, DataTable)
                         ' A blank search must show every row.
                         historia.txt_search.Text = " "
                         Assert.Equal(tabela.Rows.Count, historia.RadGridView1.RowCount)
                         historia.txt_search.Text = press & " "
                         Assert.Equal(1, historia.RadGridView1.RowCount)
                         ' DefaultView(0) is the single filtered row. Adicionar_linha_history_list
                         ' fills this column with the translation of the type code "linear".
                         Assert.Equal("Linear", tabela.DefaultView(0)("currentCalibrationType_desc"))
                         Clicar(historia.RadGridView1, historia.RadGridView1.Columns("Delete").Index, 0)
                         ' Deleting asks first, then confirms, and dialogos answers the question.
                         Assert.Equal({trans("question_delete_data"), trans("data_deleted_success")}, dialogos.textos)
                         Assert.Equal(0, historia.RadGridView1.RowCount)
                         ' After the delete, a GET on the id gets an error status from the server,
                         ' which surfaces as a WebException.
                         Assert.Throws(Of Net.WebException)(Function() Couch("GET", "fenririo-exports/" & id.ToString))
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Settings_behind_Login_show_the_connection_and_save_only_what_passes()
        Using dialogos As New Dialogos
            dialogos.acao = Sub(f)
                                ' The Login dialog that guards Settings is answered with the
                                ' stored password.
                                CType(f, Login).txt_password.Text = config.Settings_password
                                CType(f, Login).OK_Button.PerformClick()
                            End Sub
            Com_main(Sub(m)
                         m.btn_settings.PerformClick()
                         Dim s = CType(m.Panel_central.Controls(0), Settings)
                         Assert.StartsWith(trans("connected"), s.label_connection_test.Text)
                         Assert.Equal("TXT", s.drop_format.SelectedItem.Tag)
                         s.txt_database_port.Text = "5999"
                         s.txt_password_2.Text = "other"
                         s.RadButton1.PerformClick()
                         ' The two new passwords differ, so Save stops with a message and the port
                         ' stays at 5984.
                         Assert.Equal({trans("settings_verify_password")}, dialogos.textos)
                         Assert.Equal("5984", config.CouchDB_serverPort)
                         s.txt_password_2.Text = s.txt_password_1.Text
                         s.RadButton1.PerformClick()
                         ' Matching passwords let Save store the port. Nothing answers on 5999, so
                         ' the connection label turns to disconnected and Reports is disabled.
                         Assert.Equal("5999", config.CouchDB_serverPort)
                         Assert.StartsWith(trans("disconnected") & " (", s.label_connection_test.Text)
                         Assert.False(m.btn_reports.Enabled)
                         ' A stored format that no active format matches: Save asks for one instead of failing.
                         config.export_format = "PDF"
                         m.btn_settings.PerformClick()
                         s = CType(m.Panel_central.Controls(0), Settings)
                         ' The page was opened while the format was PDF, so this reset does not
                         ' change its selection.
                         config.export_format = "TXT"
                         s.RadButton1.PerformClick()
                         Assert.Equal(trans("export_format_not_defined"), dialogos.textos.Last)
                     End Sub)
            config.Save()
        End Using
    End Sub

    <Fact>
    Sub Login_accepts_only_the_settings_password()
        Using dialogos As New Dialogos, login As New Login
            login.Show()
            login.txt_password.Text = "wrong"
            login.OK_Button.PerformClick()
            Assert.Equal({trans("login_invalid_password")}, dialogos.textos)
            ' A wrong password leaves the form open so the user can try again.
            Assert.True(login.Visible)
            login.txt_password.Text = config.Settings_password
            login.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, login.DialogResult)
        End Using
    End Sub
End Class
