''' <summary>
''' Checks start-up twice: the splash shows version 1.0.0, and Main on the default port puts a
''' Dashboard first in its central panel with reports enabled; on port 5999, with no database, each
''' modal dialog is cancelled and its form name recorded, and once the first one has appeared only
''' Login has been seen, history is disabled and the top label reads disconnected.
''' </summary>
Public Class StartTests

    <Fact>
    Sub Splash_shows_the_version_and_Main_opens_the_dashboard()
        Using splash As New FENRIRIO_Splash
            splash.Show()
            Assert.Equal("Version 1.0.0", splash.Version.Text)
        End Using
        Com_main(Sub(m)
                     Assert.IsType(Of Dashboard)(m.Panel_central.Controls(0))
                     Assert.True(m.btn_reports.Enabled)
                 End Sub)
    End Sub

    <Fact>
    Sub Without_a_database_Main_takes_the_Settings_path_through_Login()
        Using dialogos As New Dialogos With {.resposta = DialogResult.Cancel}
            Dim vistos As New List(Of String)
            dialogos.acao = Sub(f)
                                vistos.Add(f.Name)
                                f.DialogResult = DialogResult.Cancel
                            End Sub
            Com_main(Sub(m)
                         Esperar(Function() vistos.Count > 0)
                         Assert.Equal({"Login"}, vistos)
                         Assert.False(m.btn_history.Enabled)
                         Assert.StartsWith("| Disconnected (", m.Label_Top_Panel.Text)
                     End Sub, "5999")
        End Using
    End Sub
End Class
