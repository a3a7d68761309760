' A password dialog that compares the typed text with the password stored in the application
' settings. It reports the result through DialogResult: OK on a match, Cancel from the cancel
' button. The cell-paint handlers colour the layouts: grey for the header row of the central
' panel, and repeating colour blocks across the top strip. Load sets the border and the translated
' header text, and Shown puts focus in the password box.
Imports Telerik.WinControls.UI
Public Class Login
    Private Sub TableLayoutPanel_central_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs) Handles TableLayoutPanel_central.CellPaint
        Select Case e.Row
            Case 0
                ' Only row 0 gets a fill, and the other rows keep their default background.
                Using brush As New SolidBrush(Color.FromArgb(151, 151, 154))
                    e.Graphics.FillRectangle(brush, e.CellBounds)
                End Using
            Case Else
        End Select
    End Sub

    Private Sub top_linha_CellPaint(sender As Object, e As TableLayoutCellPaintEventArgs) Handles top_linha.CellPaint


        ' Columns 4–7 repeat the colours of columns 0–3, so the strip shows the same sequence
        ' twice; any columns past 7 stay unpainted.
        Select Case e.Column
            Case 0
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 0, 0)), e.CellBounds)
            Case 1
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 156, 221)), e.CellBounds)
            Case 2
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(193, 0, 118)), e.CellBounds)
            Case 3
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(255, 255, 0)), e.CellBounds)
            Case 4
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 0, 0)), e.CellBounds)
            Case 5
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(0, 156, 221)), e.CellBounds)

            Case 6
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(193, 0, 118)), e.CellBounds)

            Case 7
                e.Graphics.FillRectangle(New SolidBrush(Color.FromArgb(255, 255, 0)), e.CellBounds)

            Case Else
        End Select


    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' The comparison is exact and case-sensitive. On a match, the box is cleared before the
        ' form closes.
        If My.Settings.Settings_password = txt_password.Text Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            txt_password.Text = ""
            Me.Close()
        Else
            ' Focus goes back to the password box, so the user can type again after closing the
            ' message.
            txt_password.Focus()
            MessageBox.Show(translation.trans("login_invalid_password"), translation.trans("login_invalid_password_small"), MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Login_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Label_Top_Panel.Text = "| " & translation.trans("password")
    End Sub



    Private Sub Login_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txt_password.Focus()
    End Sub

    Private Sub Label_Top_Panel_Click(sender As Object, e As EventArgs) Handles Label_Top_Panel.Click

    End Sub

    ''' <summary>
    ''' This closes the form without setting DialogResult itself, unlike the cancel button.
    ''' </summary>
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Close()
    End Sub
End Class
