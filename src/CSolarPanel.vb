' Holds one solar panel's geometry, optical, thermal and electrical values, and computes two
' incidence angles in radians. Each angle is measured between the panel normal and a direction
' expressed in the body frame of the object referenced by Satellite. The normal is chosen by
' PanelType first, then by PanelFace or PanelDir, and SunIncidence also writes PanelRollAngle.
Option Strict Off
Option Explicit On

Friend Class CSolarPanel
    Public PanelType As String
    Public PanelName As String
    Public PanelFace As String
    Public PanelDir As String
    Public PanelHpos As String
    Public PanelLength As Single
    Public PanelWidth As Single
    Public PanelMass As Single
    Public PanelCellAlf As Single
    Public PanelCellEps As Single
    Public PanelBackAlf As Single
    Public PanelBackEps As Single
    Public PanelSpecHeat As Single
    Public PanelTemp As Single
    Public PanelSolarFlux As Single
    Public PanelAlbedoFlux As Single
    Public PanelIRFlux As Single
    Public PanelEffFlux As Single
    Public PanelPower As Single
    Public PanelRollAngle As Double
    Public PanelSurf As Single
    Public PanelNbString As Integer
    Public PanelConduction As Single


    ''' <summary>
    ''' Measures the angle between the panel normal and inertial +Z expressed in body axes. Type1
    ''' panels use body +Z here regardless of face, and an unmatched face or direction leaves the
    ''' normal unassigned.
    ''' </summary>
    Friend Function EarthIncidence(ByRef time As Double) As Single
        Dim panel_normal As vector
        Dim inertialZ_body As vector

        If PanelType = "Type1" Then
            panel_normal.X = 0
            panel_normal.Y = 0
            panel_normal.Z = 1
        ElseIf PanelType = "Type2" Then
            Select Case PanelFace
                Case "+ X"
                    panel_normal.X = 1
                    panel_normal.Y = 0
                    panel_normal.Z = 0
                Case "- X"
                    panel_normal.X = -1
                    panel_normal.Y = 0
                    panel_normal.Z = 0
                Case "+ Y"
                    panel_normal.X = 0
                    panel_normal.Y = 1
                    panel_normal.Z = 0
                Case "- Y"
                    panel_normal.X = 0
                    panel_normal.Y = -1
                    panel_normal.Z = 0
                Case "+ Z"
                    panel_normal.Z = 1
                Case "- Z"
                    panel_normal.Z = -1
            End Select
        Else
            Select Case PanelDir
                Case "+ Z"
                    panel_normal.X = 0
                    panel_normal.Y = 0
                    panel_normal.Z = 1
                Case "- Z"
                    panel_normal.X = 0
                    panel_normal.Y = 0
                    panel_normal.Z = -1
            End Select
        End If

        inertialZ_body.X = 0
        inertialZ_body.Y = 0
        inertialZ_body.Z = 1
        inertialZ_body = Satellite.getSatCOSCoords(time, inertialZ_body)


        'vector_cos vers pan_normal vector

        EarthIncidence = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(inertialZ_body, panel_normal) / vctNorme(inertialZ_body) / vctNorme(panel_normal)))))
        printOnConsoleIfBebugMode("EarthIncidence for EarthIncidence is:" & EarthIncidence.ToString)
    End Function

    ''' <summary>
    ''' SunPos is projected into the body frame as a whole position rather than as a difference from
    ''' the satellite. Type1 panels drop the sun vector's X component on ±X faces and its Y
    ''' component on ±Y faces, so the normal follows the sun within that plane. Read PanelRollAngle
    ''' only after this call.
    ''' </summary>
    Friend Function SunIncidence(ByRef time As Double) As Single
        Dim SunIncidenceVec As vector
        Dim panel_normal As vector
        SunIncidenceVec = Satellite.getSatCOSCoords(time, SunPos)
        If PanelType = "Type1" Then
            Select Case PanelFace
                Case "+ X", "- X"
                    panel_normal.X = 0
                    panel_normal.Y = SunIncidenceVec.Y
                    panel_normal.Z = SunIncidenceVec.Z

                    ' Example: the sun at body coordinates (0.5, 0, 1) on face "+ X" gives normal
                    ' (0, 0, 1). PanelRollAngle is then Atan2(1, 0) = π/2, and the incidence is
                    ' Acos(1/√1.25) ≈ 0.464 rad.
                    PanelRollAngle = Math.Atan2(panel_normal.Z, -panel_normal.Y)
                Case "+ Y", "- Y"
                    panel_normal.X = SunIncidenceVec.X
                    panel_normal.Y = 0
                    panel_normal.Z = SunIncidenceVec.Z

                    ' For ±Y faces the angle runs from body +X toward +Z, without the sign change
                    ' used for ±X faces.
                    PanelRollAngle = Math.Atan2(panel_normal.Z, panel_normal.X)
            End Select
        ElseIf PanelType = "Type2" Then
            Select Case PanelFace
                Case "+ X"
                    panel_normal.X = 1
                    panel_normal.Y = 0
                    panel_normal.Z = 0
                Case "- X"
                    panel_normal.X = -1
                    panel_normal.Y = 0
                    panel_normal.Z = 0
                Case "+ Y"
                    panel_normal.X = 0
                    panel_normal.Y = 1
                    panel_normal.Z = 0
                Case "- Y"
                    panel_normal.X = 0
                    panel_normal.Y = -1
                    panel_normal.Z = 0
                Case "+ Z"
                    panel_normal.Z = 1
                Case "- Z"
                    panel_normal.Z = -1
            End Select
        Else
            Select Case PanelDir
                Case "+ Z"
                    panel_normal.X = 0
                    panel_normal.Y = 0
                    panel_normal.Z = 1
                Case "- Z"
                    panel_normal.X = 0
                    panel_normal.Y = 0
                    panel_normal.Z = -1
            End Select
        End If
        ' The cosine is clamped to [−1, 1] so that rounding just past ±1 cannot push Acos out of
        ' range. The result ranges from 0 when the two are aligned to π when they are opposite.
        SunIncidence = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(SunIncidenceVec, panel_normal) / vctNorme(SunIncidenceVec) / vctNorme(panel_normal)))))

    End Function

End Class
