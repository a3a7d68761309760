Partial Public Class TargetSetDet
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each table is created by a field initializer, which runs before the constructor body, so
    ''' none is Nothing when the constructor or InitializeComponent runs. As public fields, callers
    ''' can still swap in another table or Nothing.
    ''' </summary>
    Public tabela_C As New DataTable
    Public tabela_M As New DataTable
    Public tabela_Y As New DataTable
    Public tabela_K As New DataTable
    ''' <summary>
    ''' These are separate table instances from the four above, so filling or clearing one set never
    ''' changes the other.
    ''' </summary>
    Public tabela_C_only_mesures As New DataTable
    Public tabela_M_only_mesures As New DataTable
    Public tabela_Y_only_mesures As New DataTable
    Public tabela_K_only_mesures As New DataTable

    Public tabela_calibracao_manual As New DataTable
    Public tabela_calibracao_history As New DataTable

    Public tabela_history_list As New DataTable


    Public Property Public_machine() As String
        Get
            Return Public_machine_value
        End Get
        Set(ByVal value As String)
            Public_machine_value = value
        End Set
    End Property

    Public Property Public_targetset() As String
        Get
            Return Public_targetset_value
        End Get
        Set(ByVal value As String)
            Public_targetset_value = value
        End Set
    End Property
    Public Property Public_machineType() As String
        Get
            Return Public_machineType_value
        End Get
        Set(ByVal value As String)
            Public_machineType_value = value
        End Set
    End Property

    Public Property Public_screening() As String
        Get
            Return Public_screening_value
        End Get
        Set(ByVal value As String)
            Public_screening_value = value
        End Set
    End Property

    ''' <summary>
    ''' Construtor da usercontrol para receber os valores da máquina, do target set, do tipo de máquina, do screening e do método
    ''' </summary>
    Public Sub New(ByVal Public_machine As String, Public_targetset As String, Public_machineType As String, Public_screening As String, Public_Method As String)
        ' Atribuir o valor do parâmetro à propriedade quando o usercontrol é inicializado
        Me.Public_machine_value = Public_machine
        ' Like the line above, these write the backing fields directly instead of going through
        ' the property setters. Any check later added to a setter will not run for values passed
        ' to the constructor.
        Me.Public_targetset_value = Public_targetset
        Me.Public_machineType_value = Public_machineType
        Me.Public_screening_value = Public_screening
        ' All values are stored before InitializeComponent. Handlers on WithEvents controls that
        ' fire while the designer code builds the control therefore already see them.
        Me.Public_Method_value = Public_Method

        ' A chamada a InitializeComponent() é necessária para o Windows Form Designer.
        InitializeComponent()
    End Sub

End Class ' UserControl
