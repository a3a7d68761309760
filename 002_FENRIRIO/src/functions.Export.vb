Partial Public Module functions

    ''' <summary>
    ''' Writes the curves of the four inks to FENRIRIO_curves.txt in the temp folder, the input of
    ''' SelmeVex.FENRIRIO_Convert.Convert, and returns its path. Per ink (Cyan, Magenta, Yellow,
    ''' Black; an empty table is skipped): a line with its name, then one line per row with X, YT,
    ''' YT_REL, YM, YM_REL, YCTP_OUT, YCTP_OUT_REL separated by tabs, in invariant culture.
    ''' </summary>
    Public Function Export(ByVal tabela_C As DataTable, ByVal tabela_M As DataTable, ByVal tabela_Y As DataTable,
                           ByVal tabela_K As DataTable) As String
        Dim file_name = IO.Path.Combine(IO.Path.GetTempPath(), "FENRIRIO_curves.txt")
        Dim colunas = {"X", "YT", "YT_REL", "YM", "YM_REL", "YCTP_OUT", "YCTP_OUT_REL"}
        Dim tabelas = {tabela_C, tabela_M, tabela_Y, tabela_K}
        Dim cores = {"Cyan", "Magenta", "Yellow", "Black"}
        Dim linhas As New List(Of String)
        For i = 0 To 3
            If tabelas(i).Rows.Count > 0 Then
                linhas.Add(cores(i))
                For Each row As DataRow In tabelas(i).Rows
                    linhas.Add(String.Join(vbTab, colunas.Select(Function(c) CDbl(row(c)).ToString(Globalization.CultureInfo.InvariantCulture))))
                Next
            End If
        Next
        IO.File.WriteAllLines(file_name, linhas)
        Return file_name
    End Function
End Module
