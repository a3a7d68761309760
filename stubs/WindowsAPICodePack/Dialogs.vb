' Stand-in for the Windows API Code Pack, an outside library that cannot be had here.
' Written from the project's calls, over the plain System.Windows.Forms dialogs.
Namespace Dialogs
    Public Enum CommonFileDialogResult
        None
        Ok
        Cancel
    End Enum

    Public Class CommonOpenFileDialog
        Implements IDisposable
        Public Property InitialDirectory As String
        ''' <summary>True: a FolderBrowserDialog picks a folder; False: an OpenFileDialog picks a file.</summary>
        Public Property IsFolderPicker As Boolean
        Public Property Title As String
        Public Property FileName As String

        Public Function ShowDialog() As CommonFileDialogResult
            If IsFolderPicker Then
                Using d As New FolderBrowserDialog With {.SelectedPath = InitialDirectory, .Description = Title}
                    If d.ShowDialog() = DialogResult.OK Then FileName = d.SelectedPath : Return CommonFileDialogResult.Ok
                End Using
            Else
                Using d As New OpenFileDialog With {.InitialDirectory = InitialDirectory, .Title = Title}
                    If d.ShowDialog() = DialogResult.OK Then FileName = d.FileName : Return CommonFileDialogResult.Ok
                End Using
            End If
            Return CommonFileDialogResult.Cancel
        End Function

        ''' <summary>The Windows dialogs above are released after each ShowDialog, so nothing is left to free.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
