Partial Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    'Пользовательский элемент управления (UserControl) переопределяет метод Dispose для очистки списка компонентов.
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

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents label_Machine_value As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_machine As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Targetset_value As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_targetset As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Barra As Telerik.WinControls.UI.RadPageView
    Friend WithEvents Summary As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents C As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents M As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents Y As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents K As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents label_C_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Grid_C As Telerik.WinControls.UI.RadGridView
    Friend WithEvents label_date_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_C_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_date_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_density As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_deltaE As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_l As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_a As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_b As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_measurement_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_target_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel33 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_date_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox9 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents RadLabel36 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel37 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_density_K As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_delta_K As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_density As Telerik.WinControls.UI.RadLabel
End Class
