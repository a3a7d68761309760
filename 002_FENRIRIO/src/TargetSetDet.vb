' Holds the state of a WinForms user control made from Telerik and standard controls: labels,
' picture boxes, buttons, a checked list box and four chart views in group boxes and table layout
' panels. Next to the controls sit matching public fields for each of the cyan, magenta, yellow
' and black channels. These cover existence flags, deltaE tolerances, target RGB, hex text, LAB
' and curve lists, upper and lower tolerance curves, and M-prefixed LAB, TVI, density and deltaE
' values. None of these fields gets a value here, so every reference list is Nothing until other
' code assigns it.
Imports Newtonsoft.Json
Imports MathNet.Numerics

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Label sets are declared only for the M, Y and K channels, while chart views exist for C, K,
    ''' Y and M. Because the labels are Friend WithEvents, assigning a new instance to one of them
    ''' moves any handlers wired through Handles clauses onto the new control.
    ''' </summary>
    Friend WithEvents label_Y_m_deltaE_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_deltaE_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_density_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_density_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_density_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_t_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_t_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_b_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_a_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_m_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_K_t_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_m_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Y_t_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_m_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_M_t_l_Sum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_K As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' These picture boxes are plain WinForms controls rather than Telerik ones, and nothing here
    ''' ties them to a channel.
    ''' </summary>
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents label_Sum_Date As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_Old_Curve As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_ImportedDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_CurvesToCalibrate As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' Both buttons are WithEvents, so their click handlers can be attached with Handles clauses in
    ''' other parts of this partial class.
    ''' </summary>
    Friend WithEvents btn_edit_old As Telerik.WinControls.UI.RadButton
    Friend WithEvents btn_Export As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents label_Sum_ChartViewOptions As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel_sum_chart_options As Panel
    Friend WithEvents ListBox_Chart_Sum As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents sum_panel_graficos As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents TableLayoutPanel_GRAFICOS As TableLayoutPanel
    Friend WithEvents BOX_DUM_Graf_C As Telerik.WinControls.UI.RadGroupBox
    ''' <summary>
    ''' Each of the four chart views shares its C, K, Y or M suffix with a BOX_DUM_Graf group box
    ''' and a label_Sum_ChartTit label.
    ''' </summary>
    Friend WithEvents Grafico_SUM_C As Telerik.WinControls.UI.RadChartView
    Friend WithEvents BOX_DUM_Graf_K As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Grafico_SUM_K As Telerik.WinControls.UI.RadChartView
    Friend WithEvents BOX_DUM_Graf_Y As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Grafico_SUM_Y As Telerik.WinControls.UI.RadChartView
    Friend WithEvents BOX_DUM_Graf_M As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Grafico_SUM_M As Telerik.WinControls.UI.RadChartView
    Friend WithEvents label_Sum_ChartTit_C As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_ChartTit_K As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_ChartTit_Y As Telerik.WinControls.UI.RadLabel
    Friend WithEvents label_Sum_ChartTit_M As Telerik.WinControls.UI.RadLabel
    Friend WithEvents TextBox1 As TextBox

    '  /////// PUBLIC VALUES
    Private Public_lastUpdated As String

    ''' <summary>
    ''' Boolean fields start as False, so every channel counts as absent until code sets its flag.
    ''' </summary>
    Public Public_cyan_exists As Boolean
    Public Public_magenta_exists As Boolean
    Public Public_yellow_exists As Boolean
    Public Public_black_exists As Boolean
    ''' <summary>
    ''' Decimal tolerances start at 0 until assigned, so a channel whose tolerance was never set has
    ''' a zero-width tolerance.
    ''' </summary>
    Public Public_cyan_deltaE_tolerance As Decimal
    Public Public_magenta_deltaE_tolerance As Decimal
    Public Public_yellow_deltaE_tolerance As Decimal
    Public Public_black_deltaE_tolerance As Decimal


    ''' <summary>
    ''' Each channel has its own list reference, and each one stays Nothing until assigned. If one
    ''' list instance is assigned to two channels, the two share every entry.
    ''' </summary>
    Public Public_cyan_target_rgb As List(Of hex_rgb)
    Public Public_magenta_target_rgb As List(Of hex_rgb)
    Public Public_yellow_target_rgb As List(Of hex_rgb)
    Public Public_black_target_rgb As List(Of hex_rgb)
    Public Public_cyan_target_hex_text As String
    Public Public_magenta_target_hex_text As String
    Public Public_yellow_target_hex_text As String
    Public Public_black_target_hex_text As String

    ''' <summary>
    ''' The LAB lists are separate from the RGB lists, and nothing declared here keeps their lengths
    ''' equal.
    ''' </summary>
    Public Public_cyan_target_LAB As List(Of Lab)
    Public Public_magenta_target_LAB As List(Of Lab)
    Public Public_yellow_target_LAB As List(Of Lab)
    Public Public_black_target_LAB As List(Of Lab)

    '''''''TARGET CURVE
    Public Public_cyan_target_Curve As List(Of Curve)
    ''' <summary>
    ''' The target curve lists go with the tolup and toldown lists below, but this class does not
    ''' keep their lengths in step. Code that walks the three lists by index has to check each count
    ''' itself.
    ''' </summary>
    Public Public_magenta_target_Curve As List(Of Curve)
    Public Public_yellow_target_Curve As List(Of Curve)
    Public Public_black_target_Curve As List(Of Curve)


    ''''' target cuve +- tolerance
    Public Public_cyan_target_curve_tolup_Curve As List(Of Curve)
    ''' <summary>
    ''' Upper tolerance curves are stored per channel as their own lists rather than worked out from
    ''' the target curve when read.
    ''' </summary>
    Public Public_magenta_target_curve_tolup_Curve As List(Of Curve)
    Public Public_yellow_target_curve_tolup_Curve As List(Of Curve)
    Public Public_black_target_curve_tolup_Curve As List(Of Curve)
    ''''' target cuve +- tolerance
    Public Public_cyan_target_curve_toldown_Curve As List(Of Curve)
    ''' <summary>
    ''' Lower tolerance curves follow the same per-channel layout as the upper ones and are also
    ''' Nothing until assigned.
    ''' </summary>
    Public Public_magenta_target_curve_toldown_Curve As List(Of Curve)
    Public Public_yellow_target_curve_toldown_Curve As List(Of Curve)
    Public Public_black_target_curve_toldown_Curve As List(Of Curve)


    ''''' PLOTLAB
    Public Public_cyan_M_exists As Boolean
    ''' <summary>
    ''' These M flags are separate from the earlier existence flags. Both sets start False and are
    ''' set independently of each other.
    ''' </summary>
    Public Public_magenta_M_exists As Boolean
    Public Public_yellow_M_exists As Boolean
    Public Public_black_M_exists As Boolean

    Public Public_cyan_M_target_LAB As List(Of MLab)
    Public Public_magenta_M_target_LAB As List(Of MLab)
    Public Public_yellow_M_target_LAB As List(Of MLab)
    Public Public_black_M_target_LAB As List(Of MLab)

    ''' <summary>
    ''' The TVICurve lists, like the MLab lists above, have no values here and stay Nothing until
    ''' assigned.
    ''' </summary>
    Public Public_cyan_M_TVI_Curve As List(Of TVICurve)
    Public Public_magenta_M_TVI_Curve As List(Of TVICurve)
    Public Public_yellow_M_TVI_Curve As List(Of TVICurve)
    Public Public_black_M_TVI_Curve As List(Of TVICurve)

    ''' <summary>
    ''' Density and the deltaE values below default to 0, so by its value alone a zero result looks
    ''' the same as one that was never set.
    ''' </summary>
    Public Public_cyan_M_density As Decimal
    Public Public_magenta_M_density As Decimal
    Public Public_yellow_M_density As Decimal
    Public Public_black_M_density As Decimal

    Public Public_cyan_M_deltaE As Decimal
    Public Public_magenta_M_deltaE As Decimal
    Public Public_yellow_M_deltaE As Decimal
    Public Public_black_M_deltaE As Decimal

    ''' <summary>
    ''' Being a value type, this date starts at DateTime.MinValue rather than Nothing.
    ''' </summary>
    Public Public_M_DateS As DateTime


    ''''------OLD CURVE--- ID_
    Public Calibration_Old_Tipo As String
    ''' <summary>
    ''' The string fields in this group stay Nothing until assigned, and
    ''' Calibration_Old_Exported_Date starts at DateTime.MinValue.
    ''' </summary>
    Public Calibration_Old_ID As String
    Public Calibration_Old_Nome As String
    Public Calibration_Old_Exported_Date As DateTime


    ''''''--- READ ONLY
    Public Public_machine_value As String
    ''' <summary>
    ''' Only Public_machine_value in this group is Public, so outside code can write it. The other
    ''' four are Private and can be reached only from code inside this class, including its other
    ''' partial parts.
    ''' </summary>
    Private Public_targetset_value As String
    Private Public_machineType_value As String
    Private Public_screening_value As String
    Private Public_Method_value As String


End Class
