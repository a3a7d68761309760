''' <summary>
''' Newtonsoft.Json by default uses these field names as JSON keys, so renaming one changes the
''' export format.
''' </summary>
Public Class Exports
    Public targetset_key As String
    Public screening As String
    Public press_name As String
    Public method As String
    Public timestamp_export As DateTime
    Public colors As List(Of MColors)
End Class

Public Class MColors
    Public color As String
    Public avg_deltae As Decimal
    Public avg_density As Decimal
    Public avg_lab As List(Of MLab)
    Public avg_tvi As List(Of TVICurve)
End Class

Public Class MLab
    Public l As Decimal
    Public a As Decimal
    Public b As Decimal
End Class

Public Class TVICurve
    ''' <summary>
    ''' Names are tone percentages 5 to 95; the underscore is needed because a Visual Basic name
    ''' cannot start with a digit.
    ''' </summary>
    Public _5 As Decimal
    Public _10 As Decimal
    Public _15 As Decimal
    Public _20 As Decimal
    Public _25 As Decimal
    Public _30 As Decimal
    Public _35 As Decimal
    Public _40 As Decimal
    Public _45 As Decimal
    Public _50 As Decimal
    Public _55 As Decimal
    Public _60 As Decimal
    Public _65 As Decimal
    Public _70 As Decimal
    Public _75 As Decimal
    Public _80 As Decimal
    Public _85 As Decimal
    Public _90 As Decimal
    Public _95 As Decimal
End Class
