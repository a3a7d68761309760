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
    ''' <summary>
    ''' Unlike Export_to_couch.colors, this list has no initializer, so it stays Nothing until it is
    ''' assigned.
    ''' </summary>
    Public colors As List(Of MColors)
End Class

''' <summary>
''' Holds the per-colour averages for Exports.colors; avg_lab and avg_tvi are lists, so one colour
''' can carry several Lab readings or curves.
''' </summary>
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
    ''' <summary>
    ''' The fields run in steps of 5 from _5 to _95, giving 19 tone points per curve.
    ''' </summary>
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

''' <summary>
''' Adds no members, so it serializes with the same l, a and b keys as MLab; ExportColors uses Lab
''' where MColors uses MLab.
''' </summary>
Public Class Lab
    Inherits MLab
End Class

''' <summary>
''' Adds no members, so it has the same 19 tone-point keys as TVICurve.
''' </summary>
Public Class Curve
    Inherits TVICurve
End Class

Public Class hex_rgb
    Public r As Integer
    Public g As Integer
    Public b As Integer
End Class

Public Class Targetsets
    Public targetset_key As String
    Public screening As String
End Class

Public Class AvailableMachineTargetset
    Public machine_name As String
    Public machine_type As String
    Public targetsets As List(Of TargetTargetset)
End Class

Public Class TargetTargetset
    Public targetset_key As String
End Class

Public Class ExportColors
    Public color As String
    Public hex_text As String
    ''' <summary>
    ''' The field shares its type's name; the class keeps r, g and b separate from hex_text and does
    ''' not derive one from the other.
    ''' </summary>
    Public hex_rgb As hex_rgb
    Public delta_e_tolerance As Decimal
    Public target_lab As Lab
    Public target_curve As Curve
    Public target_curve_tolup As Curve
    Public target_curve_toldown As Curve
    Public measured_avg_deltae As Decimal
    Public measured_avg_density As Decimal
    Public measured_avg_lab As Lab
    Public measured_avg_tvi As Curve
    ''' <summary>
    ''' The calculated_* curves are plain Curve fields, and nothing in this class computes them.
    ''' </summary>
    Public calculated_measured_avg_tvi_absol As Curve
    Public calculated_measured_avg_tvi_rel As Curve
    Public calculated_measured_avg_adjustment_needed As Curve
    Public calculated_calibration_old_absol As Curve
    Public calculated_calibration_old_rel As Curve
    Public calculated_calibration_new_absol As Curve
    Public calculated_calibration_new_rel As Curve
End Class

''' <summary>
''' FENRIRIO's own export record in fenririo-exports; Write_Json stores it with "_id" = export_ID.
''' </summary>
Public Class Export_to_couch
    Public export_ID As Guid
    Public export_version As Integer
    Public targetset_key As String
    Public screening As String
    Public method As String
    Public press_name As String
    Public machine_type As String
    Public timestamp_export As DateTime
    Public timestamp_measure_export As DateTime
    Public currentCalibrationType As String
    Public calibrated_current_curve_id As String
    Public comments As String
    Public status As String
    ''' <summary>
    ''' Initialized here, so Add works right after construction with no null check.
    ''' </summary>
    Public colors As New List(Of ExportColors)
End Class

''' <summary>
''' Adds no members, so it has exactly the fields of Export_to_couch.
''' </summary>
Public Class SavedDataFromDatabase
    Inherits Export_to_couch
End Class

Public Class List_Exports_from_Database
    Inherits Export_to_couch
    ''' <summary>
    ''' Only this subclass has a field for the CouchDB "_rev" revision key, so records read back as
    ''' this type keep their revision.
    ''' </summary>
    Public _rev As String
End Class
