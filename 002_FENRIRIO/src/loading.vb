''' <summary>
''' Overlay that TargetSetDet shows over Main while it loads the job.
''' </summary>
Public Class loading
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        ShowInTaskbar = False
        BackColor = Color.Black
        Opacity = 0.6
        Controls.Add(New Label With {.Text = trans("loading"), .ForeColor = Color.White, .Dock = DockStyle.Fill,
                                     .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Arial", 16.0!)})
    End Sub
End Class
