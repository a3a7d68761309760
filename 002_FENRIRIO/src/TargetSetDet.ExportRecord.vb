' Builds one ExportColors record for a single process color so that its targets, measurements and
' calibration curves can be exported together. Scalar values such as the target RGB, hex text,
' deltaE tolerance, LAB and measured density are copied from the class's Public_* fields. Each
' curve is read from a per-color DataTable column through Datatable_to_Curve. The color name
' chooses which group of fields is read and which of tabela_K, tabela_C, tabela_M or tabela_Y (or
' their _only_mesures tables) is used, and the same four-way branch is repeated for every
' property. Nothing here computes those fields or tables, so they must be filled before the export
' runs.
Imports System.Collections.Concurrent
Imports System.ComponentModel.Design
Imports System.Net.Security
Imports System.Runtime.CompilerServices
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports FENRIRIO.DataBase
Imports MathNet.Numerics
Imports MathNet.Numerics.Providers.LinearAlgebra
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Svg
Imports FENRIRIO.MyCustomFunctionsClass
Imports FENRIRIO.LAYOUT
Imports FENRIRIO.MeasurementEquipment
Imports FENRIRIO.DigitalAssetManagement

Partial Public Class TargetSetDet
    Inherits UserControl

    'tables for Targets Info

    'tables for Targets Info + Measurmement only


#Region "EXPORT CURVES TO COUCH"


    ''' <summary>
    ''' Matches only the exact names Black, Cyan, Magenta and Yellow, case-sensitively under the
    ''' default binary string comparison. Any other name skips every branch. The record then keeps
    ''' freshly constructed RGB, Lab and Curve objects, Nothing for the hex text and tolerance, and
    ''' zero for the decimal measurements.
    ''' </summary>
    Function Export_Curves_to_Couch_detail_individual_color(ByVal _color_name As String) As ExportColors

        Dim result As New ExportColors

        ' The name is stored exactly as passed, so a caller can see which color the record was
        ' built for, even when no branch matched.
        result.color = _color_name

        Dim hexrgb As New hex_rgb

        ' Each RGB component comes from a different element of the same collection: r from index
        ' 0, g from index 1 and b from index 2. Each Public_*_target_rgb collection therefore
        ' needs at least three entries arranged that way.
        If _color_name = "Black" Then
            hexrgb.r = Public_black_target_rgb(0).r
            hexrgb.g = Public_black_target_rgb(1).g
            hexrgb.b = Public_black_target_rgb(2).b

        ElseIf _color_name = "Cyan" Then
            hexrgb.r = Public_cyan_target_rgb(0).r
            hexrgb.g = Public_cyan_target_rgb(1).g
            hexrgb.b = Public_cyan_target_rgb(2).b

        ElseIf _color_name = "Magenta" Then
            hexrgb.r = Public_magenta_target_rgb(0).r
            hexrgb.g = Public_magenta_target_rgb(1).g
            hexrgb.b = Public_magenta_target_rgb(2).b

        ElseIf _color_name = "Yellow" Then
            hexrgb.r = Public_yellow_target_rgb(0).r
            hexrgb.g = Public_yellow_target_rgb(1).g
            hexrgb.b = Public_yellow_target_rgb(2).b
        End If

        'COLOR RGB
        result.hex_rgb = hexrgb

        ' Left unassigned for an unrecognised name, so hex_text ends up Nothing in that case.
        Dim txt_hex As String
        If _color_name = "Black" Then
            txt_hex = Public_black_target_hex_text
        ElseIf _color_name = "Cyan" Then
            txt_hex = Public_cyan_target_hex_text
        ElseIf _color_name = "Magenta" Then
            txt_hex = Public_magenta_target_hex_text
        ElseIf _color_name = "Yellow" Then
            txt_hex = Public_yellow_target_hex_text
        End If

        'COLOR HEX TEXT 
        result.hex_text = txt_hex

        ' The tolerance is held in a String local and passed on in that form to delta_e_tolerance.
        Dim delta As String
        If _color_name = "Black" Then
            delta = Public_black_deltaE_tolerance
        ElseIf _color_name = "Cyan" Then
            delta = Public_cyan_deltaE_tolerance
        ElseIf _color_name = "Magenta" Then
            delta = Public_magenta_deltaE_tolerance
        ElseIf _color_name = "Yellow" Then
            delta = Public_yellow_deltaE_tolerance
        End If

        'COLOR DELTAE TOLERANCE
        result.delta_e_tolerance = delta

        ' The target LAB uses the same layout as the RGB block above: l from element 0, a from
        ' element 1 and b from element 2 of the color's Public_*_target_LAB collection.
        Dim lab_T As New Lab
        If _color_name = "Black" Then
            lab_T.l = Public_black_target_LAB(0).l
            lab_T.a = Public_black_target_LAB(1).a
            lab_T.b = Public_black_target_LAB(2).b
        ElseIf _color_name = "Cyan" Then
            lab_T.l = Public_cyan_target_LAB(0).l
            lab_T.a = Public_cyan_target_LAB(1).a
            lab_T.b = Public_cyan_target_LAB(2).b
        ElseIf _color_name = "Magenta" Then
            lab_T.l = Public_magenta_target_LAB(0).l
            lab_T.a = Public_magenta_target_LAB(1).a
            lab_T.b = Public_magenta_target_LAB(2).b
        ElseIf _color_name = "Yellow" Then
            lab_T.l = Public_yellow_target_LAB(0).l
            lab_T.a = Public_yellow_target_LAB(1).a
            lab_T.b = Public_yellow_target_LAB(2).b
        End If

        'COLOR TARGET LAB EQUIVALENT
        result.target_lab = lab_T


        ' This new Curve is immediately replaced by the instance Datatable_to_Curve returns. It
        ' survives only when the name matches no branch, which gives target_curve an empty Curve
        ' rather than Nothing.
        Dim curva As New Curve

        If _color_name = "Black" Then
            ' The YT column of the full color table holds the target curve. The upper and lower
            ' tolerance bands below are read from YTtolUp and YTtolDown of the same table, so all
            ' three share the same X steps.
            curva = Datatable_to_Curve(tabela_K, "YT")
        ElseIf _color_name = "Cyan" Then
            curva = Datatable_to_Curve(tabela_C, "YT")
        ElseIf _color_name = "Magenta" Then
            curva = Datatable_to_Curve(tabela_M, "YT")
        ElseIf _color_name = "Yellow" Then
            curva = Datatable_to_Curve(tabela_Y, "YT")
        End If

        'COLOR TARGET CURVE
        result.target_curve = curva


        Dim curva_tolup As New Curve

        If _color_name = "Black" Then
            curva_tolup = Datatable_to_Curve(tabela_K, "YTtolUp")
        ElseIf _color_name = "Cyan" Then
            curva_tolup = Datatable_to_Curve(tabela_C, "YTtolUp")
        ElseIf _color_name = "Magenta" Then
            curva_tolup = Datatable_to_Curve(tabela_M, "YTtolUp")
        ElseIf _color_name = "Yellow" Then
            curva_tolup = Datatable_to_Curve(tabela_Y, "YTtolUp")
        End If

        'COLOR TARGET CURVE TOL UP
        result.target_curve_tolup = curva_tolup


        Dim curva_toldown As New Curve

        If _color_name = "Black" Then
            curva_toldown = Datatable_to_Curve(tabela_K, "YTtolDown")
        ElseIf _color_name = "Cyan" Then
            curva_toldown = Datatable_to_Curve(tabela_C, "YTtolDown")
        ElseIf _color_name = "Magenta" Then
            curva_toldown = Datatable_to_Curve(tabela_M, "YTtolDown")
        ElseIf _color_name = "Yellow" Then
            curva_toldown = Datatable_to_Curve(tabela_Y, "YTtolDown")
        End If

        'COLOR TARGET CURVE TOL DOWN
        result.target_curve_toldown = curva_toldown



        ' The measured deltaE is copied without checking the *_M_exists flag, unlike density and
        ' LAB below. Whatever the field currently holds is exported.
        Dim measured_deltaE As Decimal
        If _color_name = "Black" Then
            measured_deltaE = Public_black_M_deltaE
        ElseIf _color_name = "Cyan" Then
            measured_deltaE = Public_cyan_M_deltaE
        ElseIf _color_name = "Magenta" Then
            measured_deltaE = Public_magenta_M_deltaE
        ElseIf _color_name = "Yellow" Then
            measured_deltaE = Public_yellow_M_deltaE
        End If

        'COLOR MEASURED AVG DELTAE
        result.measured_avg_deltae = measured_deltaE


        ' Density is exported only when the color has a measurement, as flagged by its *_M_exists
        ' field; otherwise the record carries 0.
        Dim density As Decimal
        If _color_name = "Black" Then
            If Public_black_M_exists = True Then
                density = Public_black_M_density
            Else
                density = 0
            End If

        ElseIf _color_name = "Cyan" Then
            If Public_cyan_M_exists = True Then
                density = Public_cyan_M_density
            Else
                density = 0
            End If

        ElseIf _color_name = "Magenta" Then
            If Public_magenta_M_exists = True Then
                density = Public_magenta_M_density
            Else
                density = 0
            End If

        ElseIf _color_name = "Yellow" Then
            If Public_yellow_M_exists = True Then
                density = Public_yellow_M_density
            Else
                density = 0
            End If
        End If

        'COLOR MEASURED AVG DENSITY
        result.measured_avg_density = density



        ' When a measurement exists, the averaged LAB uses the same element 0/1/2 layout as the
        ' target LAB. If it is missing, Cyan, Magenta and Yellow set all three components to zero.
        ' The Black branch has no Else, so lab_M keeps whatever a new Lab holds.
        Dim lab_M As New Lab
        If _color_name = "Black" Then
            If Public_black_M_exists = True Then
                lab_M.l = Public_black_M_target_LAB(0).l
                lab_M.a = Public_black_M_target_LAB(1).a
                lab_M.b = Public_black_M_target_LAB(2).b
            End If
        ElseIf _color_name = "Cyan" Then
            If Public_cyan_M_exists = True Then
                lab_M.l = Public_cyan_M_target_LAB(0).l
                lab_M.a = Public_cyan_M_target_LAB(1).a
                lab_M.b = Public_cyan_M_target_LAB(2).b
            Else
                lab_M.l = 0
                lab_M.a = 0
                lab_M.b = 0
            End If
        ElseIf _color_name = "Magenta" Then
            If Public_magenta_M_exists = True Then
                lab_M.l = Public_magenta_M_target_LAB(0).l
                lab_M.a = Public_magenta_M_target_LAB(1).a
                lab_M.b = Public_magenta_M_target_LAB(2).b
            Else
                lab_M.l = 0
                lab_M.a = 0
                lab_M.b = 0
            End If
        ElseIf _color_name = "Yellow" Then
            If Public_yellow_M_exists = True Then
                lab_M.l = Public_yellow_M_target_LAB(0).l
                lab_M.a = Public_yellow_M_target_LAB(1).a
                lab_M.b = Public_yellow_M_target_LAB(2).b
            Else
                lab_M.l = 0
                lab_M.a = 0
                lab_M.b = 0
            End If
        End If

        'COLOR MEASURED AVG LAB
        result.measured_avg_lab = lab_M



        ' This is the only curve read from the *_only_mesures tables. The same YM_REL column is
        ' also read from the full table further down for calculated_measured_avg_tvi_rel, so the
        ' two curves can differ when the tables hold different values at a given X.
        Dim curva_M As New Curve

        If _color_name = "Black" Then
            curva_M = Datatable_to_Curve(tabela_K_only_mesures, "YM_REL")
        ElseIf _color_name = "Cyan" Then
            curva_M = Datatable_to_Curve(tabela_C_only_mesures, "YM_REL")
        ElseIf _color_name = "Magenta" Then
            curva_M = Datatable_to_Curve(tabela_M_only_mesures, "YM_REL")
        ElseIf _color_name = "Yellow" Then
            curva_M = Datatable_to_Curve(tabela_Y_only_mesures, "YM_REL")
        End If

        'COLOR MEASURED AVG CURVE
        result.measured_avg_tvi = curva_M


        ' YM is the absolute form of the measured curve and YM_REL the relative form, both taken
        ' from the full color table.
        Dim curva_calculated_M_Absol As New Curve

        If _color_name = "Black" Then
            curva_calculated_M_Absol = Datatable_to_Curve(tabela_K, "YM")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_M_Absol = Datatable_to_Curve(tabela_C, "YM")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_M_Absol = Datatable_to_Curve(tabela_M, "YM")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_M_Absol = Datatable_to_Curve(tabela_Y, "YM")
        End If

        'COLOR CALCULATED MEASURED AVG CURVE ABSOL
        result.calculated_measured_avg_tvi_absol = curva_calculated_M_Absol


        Dim curva_calculated_M_Rel As New Curve

        If _color_name = "Black" Then
            curva_calculated_M_Rel = Datatable_to_Curve(tabela_K, "YM_REL")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_M_Rel = Datatable_to_Curve(tabela_C, "YM_REL")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_M_Rel = Datatable_to_Curve(tabela_M, "YM_REL")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_M_Rel = Datatable_to_Curve(tabela_Y, "YM_REL")
        End If

        'COLOR CALCULATED MEASURED AVG CURVE REL
        result.calculated_measured_avg_tvi_rel = curva_calculated_M_Rel

        ' The YGP column supplies the adjustment curve, stored as
        ' calculated_measured_avg_adjustment_needed.
        Dim curva_calculated_ADJ_Needed As New Curve

        If _color_name = "Black" Then
            curva_calculated_ADJ_Needed = Datatable_to_Curve(tabela_K, "YGP")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_ADJ_Needed = Datatable_to_Curve(tabela_C, "YGP")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_ADJ_Needed = Datatable_to_Curve(tabela_M, "YGP")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_ADJ_Needed = Datatable_to_Curve(tabela_Y, "YGP")
        End If

        'COLOR CALCULATED ADJUSTMENT NEEDED CURVE
        result.calculated_measured_avg_adjustment_needed = curva_calculated_ADJ_Needed

        ' The old calibration comes from YCTP_IN and YCTP_IN_REL, and the new calibration from
        ' YCTP_OUT and YCTP_OUT_REL. Each pair is absolute and relative, read from the same full
        ' table.
        Dim curva_calculated_Calibration_old_absol As New Curve

        If _color_name = "Black" Then
            curva_calculated_Calibration_old_absol = Datatable_to_Curve(tabela_K, "YCTP_IN")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_Calibration_old_absol = Datatable_to_Curve(tabela_C, "YCTP_IN")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_Calibration_old_absol = Datatable_to_Curve(tabela_M, "YCTP_IN")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_Calibration_old_absol = Datatable_to_Curve(tabela_Y, "YCTP_IN")
        End If

        'COLOR OLD CALIBRATION CURVE ABSOL
        result.calculated_calibration_old_absol = curva_calculated_Calibration_old_absol

        Dim curva_calculated_Calibration_old_rel As New Curve

        If _color_name = "Black" Then
            curva_calculated_Calibration_old_rel = Datatable_to_Curve(tabela_K, "YCTP_IN_REL")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_Calibration_old_rel = Datatable_to_Curve(tabela_C, "YCTP_IN_REL")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_Calibration_old_rel = Datatable_to_Curve(tabela_M, "YCTP_IN_REL")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_Calibration_old_rel = Datatable_to_Curve(tabela_Y, "YCTP_IN_REL")
        End If

        'COLOR OLD CALIBRATION CURVE REL
        result.calculated_calibration_old_rel = curva_calculated_Calibration_old_rel

        Dim curva_calculated_Calibration_new_absol As New Curve

        If _color_name = "Black" Then
            curva_calculated_Calibration_new_absol = Datatable_to_Curve(tabela_K, "YCTP_OUT")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_Calibration_new_absol = Datatable_to_Curve(tabela_C, "YCTP_OUT")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_Calibration_new_absol = Datatable_to_Curve(tabela_M, "YCTP_OUT")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_Calibration_new_absol = Datatable_to_Curve(tabela_Y, "YCTP_OUT")
        End If

        'COLOR NEW CALIBRATION CURVE ABSOL
        result.calculated_calibration_new_absol = curva_calculated_Calibration_new_absol

        Dim curva_calculated_Calibration_new_rel As New Curve

        If _color_name = "Black" Then
            curva_calculated_Calibration_new_rel = Datatable_to_Curve(tabela_K, "YCTP_OUT_REL")
        ElseIf _color_name = "Cyan" Then
            curva_calculated_Calibration_new_rel = Datatable_to_Curve(tabela_C, "YCTP_OUT_REL")
        ElseIf _color_name = "Magenta" Then
            curva_calculated_Calibration_new_rel = Datatable_to_Curve(tabela_M, "YCTP_OUT_REL")
        ElseIf _color_name = "Yellow" Then
            curva_calculated_Calibration_new_rel = Datatable_to_Curve(tabela_Y, "YCTP_OUT_REL")
        End If

        'COLOR NEW CALIBRATION CURVE REL
        result.calculated_calibration_new_rel = curva_calculated_Calibration_new_rel

        ' Every member has been assigned by this point. For a recognised name, each curve reflects
        ' the table contents at the moment of the call, not a later refresh.
        Return result
    End Function


    ''' <summary>
    ''' Converts one column of a color table into a Curve with one slot per 5% step from 5 to 95.
    ''' Column X selects the slot and _campo names the column whose value fills it. The DataRow
    ''' indexer raises ArgumentException if either column is missing from the table.
    ''' </summary>
    Function Datatable_to_Curve(ByVal _data_table_base As DataTable, ByVal _campo As String) As Curve

        ' Any step with no matching row keeps the default value of this new Curve, so a table with
        ' only some X values yields a partly filled curve.
        Dim novacurva As New Curve

        ' Rows are visited in table order, so if two rows share the same X, the later row's value
        ' overwrites the earlier one.
        For Each rowss As DataRow In _data_table_base.Rows
            ' X is compared as an Object against whole numbers, so only values numerically equal
            ' to 5, 10, … 95 are used. Rows with X at 0, 100 or an in-between value such as 7.5
            ' are skipped. For example, a row with X = 25 and _campo "YT" holding 28.3 sets
            ' novacurva._25 to 28.3.
            If rowss("X") = 5 Then
                novacurva._5 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 10 Then
                novacurva._10 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 15 Then
                novacurva._15 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 20 Then
                novacurva._20 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 25 Then
                novacurva._25 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 30 Then
                novacurva._30 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 35 Then
                novacurva._35 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 40 Then
                novacurva._40 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 45 Then
                novacurva._45 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 50 Then
                ' The 50% step goes through the same conversion as every other step; no slot is
                ' scaled or treated specially.
                novacurva._50 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 55 Then
                novacurva._55 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 60 Then
                novacurva._60 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 65 Then
                novacurva._65 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 70 Then
                novacurva._70 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 75 Then
                novacurva._75 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 80 Then
                novacurva._80 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 85 Then
                novacurva._85 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 90 Then
                novacurva._90 = Convert.ToDouble(rowss(_campo))
            ElseIf rowss("X") = 95 Then
                ' This is the last recognised step. Rows past 95 fall through the End If without
                ' touching the curve.
                novacurva._95 = Convert.ToDouble(rowss(_campo))
            End If

        Next

        ' The returned Curve is a new instance on every call, so each record member gets its own
        ' object even when two members read the same column.
        Return novacurva

    End Function

#End Region

End Class
