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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel_search = New Telerik.WinControls.UI.RadPanel()
        Me.txt_search = New Telerik.WinControls.UI.RadTextBox()
        Me.label_version = New Telerik.WinControls.UI.RadLabel()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.Panel_search.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_search
        '
        Me.Panel_search.Controls.Add(Me.txt_search)
        Me.Panel_search.Controls.Add(Me.label_version)
        Me.Panel_search.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel_search.Name = "Panel_search"
        Me.Panel_search.Size = New System.Drawing.Size(1200, 50)
        Me.Panel_search.TabIndex = 0
        '
        'txt_search
        '
        Me.txt_search.Location = New System.Drawing.Point(12, 13)
        Me.txt_search.Name = "txt_search"
        Me.txt_search.Size = New System.Drawing.Size(320, 24)
        Me.txt_search.TabIndex = 0
        '
        'label_version
        '
        Me.label_version.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.label_version.AutoSize = False
        Me.label_version.ForeColor = System.Drawing.Color.Gray
        Me.label_version.Location = New System.Drawing.Point(888, 15)
        Me.label_version.Name = "label_version"
        Me.label_version.Size = New System.Drawing.Size(300, 20)
        Me.label_version.TabIndex = 1
        Me.label_version.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadGridView1
        '
        Me.RadGridView1.AllowAddNewRow = False
        Me.RadGridView1.AllowDeleteRow = False
        Me.RadGridView1.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.ReadOnly = True
        Me.RadGridView1.ShowGroupPanel = False
        Me.RadGridView1.TabIndex = 1
        '
        'Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.Panel_search)
        Me.Name = "Dashboard"
        Me.Size = New System.Drawing.Size(1200, 700)
        Me.Panel_search.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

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
