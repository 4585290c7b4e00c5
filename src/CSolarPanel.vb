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
    ''' Angle in radians between inertial +Z, expressed in body axes, and the panel normal. A face
    ''' or direction matching no case leaves the normal zero and the result NaN.
    ''' </summary>
    Friend Function EarthIncidence(ByRef time As Double) As Single
        Dim EarthIncidenceVec As vector
        Dim dipsat_normal As vector
        Dim dipsat_normal_COS As vector

        ' Type1 uses a fixed body +Z normal here, unlike SunIncidence.
        If PanelType = "Type1" Then
            dipsat_normal.X = 0
            dipsat_normal.Y = 0
            dipsat_normal.Z = 1
        ElseIf PanelType = "Type2" Then
            Select Case PanelFace
                Case "+ X"
                    dipsat_normal.X = 1
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 0
                Case "- X"
                    dipsat_normal.X = -1
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 0
                Case "+ Y"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 1
                    dipsat_normal.Z = 0
                Case "- Y"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = -1
                    dipsat_normal.Z = 0
                Case "+ Z"
                    dipsat_normal.Z = 1
                Case "- Z"
                    dipsat_normal.Z = -1
            End Select
        Else
            Select Case PanelDir
                Case "+ Z"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 1
                Case "- Z"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = -1
            End Select
        End If

        dipsat_normal_COS.X = 0
        dipsat_normal_COS.Y = 0
        dipsat_normal_COS.Z = 1
        dipsat_normal_COS = Satellite.getSatCOSCoords(time, dipsat_normal_COS)


        EarthIncidenceVec.X = dipsat_normal_COS.X
        EarthIncidenceVec.Y = dipsat_normal_COS.Y
        EarthIncidenceVec.Z = dipsat_normal_COS.Z


        'vector_cos vers pan_normal vector

        EarthIncidence = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(EarthIncidenceVec, dipsat_normal) / vctNorme(EarthIncidenceVec) / vctNorme(dipsat_normal)))))
        printOnConsoleIfBebugMode("EarthIncidence for EarthIncidence is:" & EarthIncidence.ToString)
    End Function

    ''' <summary>
    ''' Angle in radians, 0 to π, between SunPos in body axes and the panel normal. Sets
    ''' PanelRollAngle as a side effect for Type1 panels.
    ''' </summary>
    Friend Function SunIncidence(ByRef time As Double) As Single
        Dim SunIncidenceVector As vector
        Dim SunIncidenceVec As vector
        Dim dipsat_normal As vector
        SunIncidenceVector = Satellite.getSatCOSCoords(time, SunPos)
        SunIncidenceVec.X = SunIncidenceVector.X
        SunIncidenceVec.Y = SunIncidenceVector.Y
        SunIncidenceVec.Z = SunIncidenceVector.Z
        If PanelType = "Type1" Then
            Select Case PanelFace
                ' Type1 normal is the Sun vector with its component along the face's axis removed,
                ' leaving only the Sun's angle out of the plane normal to that axis. A Sun vector
                ' along the axis gives a zero normal and NaN.
                Case "+ X", "- X"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = SunIncidenceVec.Y
                    dipsat_normal.Z = SunIncidenceVec.Z

                    ' X faces: Sun at body (0, −1, 1) gives a roll of π/4; Atan2 keeps the range
                    ' −π to π.
                    PanelRollAngle = Math.Atan2(dipsat_normal.Z, -dipsat_normal.Y)
                Case "+ Y", "- Y"
                    dipsat_normal.X = SunIncidenceVec.X
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = SunIncidenceVec.Z

                    ' Y faces: Sun at body (1, 0, 1) gives π/4.
                    PanelRollAngle = Math.Atan2(dipsat_normal.Z, dipsat_normal.X)
            End Select
        ElseIf PanelType = "Type2" Then
            Select Case PanelFace
                Case "+ X"
                    dipsat_normal.X = 1
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 0
                Case "- X"
                    dipsat_normal.X = -1
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 0
                Case "+ Y"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 1
                    dipsat_normal.Z = 0
                Case "- Y"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = -1
                    dipsat_normal.Z = 0
                Case "+ Z"
                    dipsat_normal.Z = 1
                Case "- Z"
                    dipsat_normal.Z = -1
            End Select
        Else
            Select Case PanelDir
                Case "+ Z"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = 1
                Case "- Z"
                    dipsat_normal.X = 0
                    dipsat_normal.Y = 0
                    dipsat_normal.Z = -1
            End Select
        End If
        SunIncidence = CSng(Math.Acos(Math.Max(-1, Math.Min(1, vctDot(SunIncidenceVec, dipsat_normal) / vctNorme(SunIncidenceVec) / vctNorme(dipsat_normal)))))

    End Function

End Class
