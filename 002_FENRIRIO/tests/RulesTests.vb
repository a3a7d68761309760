''' <summary>
''' The rules, branches and error paths that the jobs rest on.
''' </summary>
Public Class RulesTests

    Private ReadOnly config As Global.FENRIRIO.My.MySettings = Global.FENRIRIO.My.Settings

    Private Function Carregar(job As TargetSetDet) As String
        ' Fills every table of the job and returns "ok" or an error text, the same result the job
        ' gets when it loads.
        Return Load_Json_to_datatables(job.tabela_C, job.tabela_M, job.tabela_Y, job.tabela_K, job.tabela_C_only_mesures, job.tabela_M_only_mesures,
                                       job.tabela_Y_only_mesures, job.tabela_K_only_mesures, job.tabela_calibracao_manual, job.tabela_calibracao_history, job.tabela_history_list, job)
    End Function

    <Fact>
    Sub New_curve_interpolates_between_points_keeps_the_ends_and_leaves_an_unmeasured_ink_alone()
        Dim press = Novo_job(22, "Black")
        Dim job As New TargetSetDet(press, press & " TS", "Offset", "AM 175", "Average")
        Assert.Equal("ok", Carregar(job))
        Calc_curve_Update_Linear(job.tabela_C, job.tabela_M, job.tabela_Y, job.tabela_K)
        ' YT(50) = 60 lies between YM(35) = 57 and YM(40) = 62, so x = 38.
        Dim linha = job.tabela_C.Select("X = 50")(0)
        ' Interpolating between those points gives 35 + (60 − 57) / (62 − 57) × 5 = 38. Both
        ' YCTP_OUT_REL and YGP are then 38 − 50 = −12. Rounding to 9 places absorbs floating-point
        ' error.
        Assert.Equal({38.0, -12.0, -12.0}, {Math.Round(linha("YCTP_OUT"), 9), Math.Round(linha("YCTP_OUT_REL"), 9), Math.Round(linha("YGP"), 9)})
        Assert.Equal({0.0, 100.0}, {job.tabela_C.Rows(0)("YCTP_OUT"), job.tabela_C.Rows(20)("YCTP_OUT")})
        Assert.False(job.Public_black_M_exists)
        Assert.Equal(0, job.tabela_K_only_mesures.Rows.Count)
        For Each r As DataRow In job.tabela_K.Rows
            ' With no measurements for K, every row's output stays equal to its input.
            Assert.Equal(r("YCTP_IN"), r("YCTP_OUT"))
        Next
        ' An unknown target set key gives the translated error text instead of an exception.
        Assert.Equal(trans("error_targetset_not_found"), Carregar(New TargetSetDet(press, "No such TS", "Offset", "AM 175", "Average")))
    End Sub

    <Fact>
    Sub Edit_calibration_in_history_mode_takes_the_chosen_earlier_export()
        Dim press = Novo_job(20)
        Guardar_export(press, "2026-12-02T00:00:00", 3)
        Guardar_export(press, "2026-12-03T00:00:00", 6)
        Using dialogos As New Dialogos
            dialogos.acao = Sub(f)
                                Dim editar = CType(f, EditCalibration)
                                editar.drop_tipo_calibracao.Items.First(Function(i) i.Tag = "history").Selected = True
                                Assert.Equal(2, editar.drop_historico.Items.Count)
                                editar.drop_historico.Items(1).Selected = True
                                editar.OK_Button.PerformClick()
                            End Sub
            Com_main(Sub(m)
                         Dim job = Abrir_job(m, press)
                         ' The newest export is the old calibration at first.
                         Assert.Equal({"last_updated", 56.0}, {job.Calibration_Old_Tipo, job.tabela_C.Select("X = 50")(0)("YCTP_IN")})
                         job.btn_edit_old.PerformClick()
                         Assert.Equal("history", job.Calibration_Old_Tipo)
                         Assert.Equal(New DateTime(2026, 12, 2), job.Calibration_Old_Exported_Date)
                         Dim linha = job.tabela_C.Select("X = 50")(0)
                         Assert.Equal({53.0, 43.0}, {linha("YCTP_IN"), linha("YCTP_OUT")})
                     End Sub)
        End Using
    End Sub

    <Fact>
    Sub Export_stops_without_folder_or_format_and_shows_the_converter_message()
        Dim press = Novo_job(20)
        Using dialogos As New Dialogos
            Com_main(Sub(m)
                         Dim job = Abrir_job(m, press)
                         config.export_folder = "/no/such/folder"
                         job.btn_Export.PerformClick()
                         config.export_folder = IO.Path.GetTempPath()
                         config.export_format = ""
                         job.btn_Export.PerformClick()
                         config.export_format = "XX"
                         job.btn_Export.PerformClick()
                         ' Each attempt adds one message, in order. A missing folder is checked
                         ' first, then an empty format. An unknown format gives the converter's
                         ' message as written, without translation.
                         Assert.Equal({trans("export_path_not_defined"), trans("export_format_not_defined"), "Unknown export format: XX"}, dialogos.textos)
                     End Sub)
            ' Restored so that later tests export as TXT.
            config.export_format = "TXT"
        End Using
    End Sub

    <Fact>
    Sub Data_layer_answers_OK_or_the_error_text()
        Assert.Equal("OK", Verify_database_connection("http://localhost", "5984"))
        ' Nothing listens on 5999, so the error text carries the connection-refused message.
        Assert.Contains("refused", Verify_database_connection("http://localhost", "5999"))
        ' Read_Json does not catch server errors, so the 404 for a missing document reaches the
        ' caller as a WebException.
        Assert.Throws(Of Net.WebException)(Function() Read_Json("History_object", "", "", 20, "no-such-export"))
        Dim press = "Press " & Guid.NewGuid.ToString("N")
        Dim id = Guardar_export(press, "2026-12-02T00:00:00", 0)
        ' A PUT to an existing _id without its _rev gets a conflict. Texto_erro puts the status
        ' code first, so the text starts with 409.
        Assert.StartsWith("409", Write_Json("export_couchdb", JsonConvert.SerializeObject(New Export_to_couch With {.export_ID = New Guid(id), .press_name = press})))
        Assert.NotEqual("OK", Write_Delete_Json("delete_couchdb_id", "", id, "1-stale"))
        ' The failed write and the failed delete both left the stored document as it was.
        Assert.Single(Read_Json("History_object", "", "", 20, id))
    End Sub

End Class
