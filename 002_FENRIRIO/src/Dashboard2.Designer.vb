<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dashboard
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents DonutShape1 As Telerik.WinControls.Tests.DonutShape
    Friend WithEvents CustomShape1 As Telerik.WinControls.OldShapeEditor.CustomShape
    Friend WithEvents object_da4136b5_0abe_4edb_ba00_871249978f51 As Telerik.WinControls.EditorRootRadElement
    Friend WithEvents object_c091e546_848b_46b5_b530_684accd3e11d As Telerik.WinControls.EditorRootRadElement
    Friend WithEvents Panel_search As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txt_search As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents ChamferedRectShape1 As Telerik.WinControls.ChamferedRectShape
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents label_version As Telerik.WinControls.UI.RadLabel
End Class
