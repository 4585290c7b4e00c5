''' <summary>
''' Provides vector arithmetic on a three-component vector type, angle helpers and 3 by 3 matrix
''' operations for rotations and inertia-style tensors. Vector functions build and return new values
''' from their X, Y and Z fields, and higher ones compose lower ones, such as vctDist from vctSub
''' and vctNorme. Matrix functions work on indices 0 to 2 and return freshly allocated arrays,
''' leaving their inputs unchanged. MatrixNewBasis_FromRotation chains RotationMatrix and
''' MatrixProd, and Huygens chains MatrixMultScalar and MatrixAdd. Angles are in radians, and
''' several helpers use the name pi.
''' </summary>
Module basMath

    'Distance between Vector ends (||vec1 - vec2||)
    Function vctDist(ByRef a As vector, ByRef b As vector) As Double
        ' Example: (4,6,2) and (1,2,2) differ by (3,4,0), giving 5.
        Return vctNorme(vctSub(a, b))
    End Function


    ''' <summary>
    ''' Builds a vector from three components; the ByRef parameters still accept literals, which VB
    ''' passes through temporaries.
    ''' </summary>
    Function vct(ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As vector
        vct.X = X
        vct.Y = Y
        vct.Z = Z
    End Function

    ''' <summary>
    ''' Right-handed cross product: (1,0,0) × (0,1,0) gives (0,0,1), and swapping the arguments
    ''' negates the result.
    ''' </summary>
    Function vctCross(ByRef a As vector, ByRef b As vector) As vector
        vctCross.X = a.Y * b.Z - a.Z * b.Y
        vctCross.Y = a.Z * b.X - a.X * b.Z
        vctCross.Z = a.X * b.Y - a.Y * b.X
    End Function

    Function vctNorme(ByRef vec As vector) As Double
        vctNorme = Math.Sqrt(vec.X * vec.X + vec.Y * vec.Y + vec.Z * vec.Z)
    End Function

    Function vctMultScalar(ByRef vec As vector, ByRef k As Double) As vector
        vctMultScalar.X = vec.X * k
        vctMultScalar.Y = vec.Y * k
        vctMultScalar.Z = vec.Z * k
    End Function

    Function vctInverse(ByRef vec As vector) As vector
        ' Negation reuses vctMultScalar with k = -1.
        vctInverse = vctMultScalar(vec, -1)
    End Function

    Function vctSub(ByRef a As vector, ByRef b As vector) As vector
        vctSub.X = a.X - b.X
        vctSub.Y = a.Y - b.Y
        vctSub.Z = a.Z - b.Z
    End Function

    Function vctAdd(ByRef a As vector, ByRef b As vector) As vector
        vctAdd.X = a.X + b.X
        vctAdd.Y = a.Y + b.Y
        vctAdd.Z = a.Z + b.Z
    End Function


    Function vctDot(ByRef a As vector, ByRef b As vector) As Double
        vctDot = a.X * b.X + a.Y * b.Y + a.Z * b.Z
    End Function

    ''' <summary>
    ''' Divides each component by the length, so a zero vector yields NaN components from 0/0.
    ''' </summary>
    Function vctToNorm(ByRef vec As vector) As vector
        Dim norm As Double = vctNorme(vec)
        vctToNorm.X = vec.X / norm
        vctToNorm.Y = vec.Y / norm
        vctToNorm.Z = vec.Z / norm
    End Function

    ''' <summary>
    ''' Returns the angle in radians from the cosine dot/(|a||b|); a zero-length argument makes that
    ''' ratio 0/0, giving NaN.
    ''' </summary>
    Function vctAngle(ByRef vec1 As vector, ByRef vec2 As vector) As Double
        vctAngle = Math.Acos(vctDot(vec1, vec2) / (vctNorme(vec1) * vctNorme(vec2)))
    End Function

    ''' <summary>
    ''' X is ByRef, so clamping a value below -1 also writes -1 back to the caller's variable.
    ''' Values within 0.00001 of 1 return pi/2 instead of dividing by a near-zero root; otherwise
    ''' atan(x/√(1−x²)) is used, so 0.5 gives atan(0.577) ≈ 0.5236.
    ''' </summary>
    Function ArcSin(ByRef X As Double) As Double
        If X < -1 Then X = -1
        If Math.Abs(X - 1) < 0.00001 Then Return pi / 2
        If X = -1 Then Return -pi / 2
        Return Math.Atan(X / Math.Sqrt(-X * X + 1))
    End Function

    ''' <summary>
    ''' Int rounds toward negative infinity, so the result lies in [0,1) even for negatives:
    ''' Frac(-1.25) = -1.25 - (-2) = 0.75.
    ''' </summary>
    Function Frac(ByRef X As Double) As Double
        Return X - Int(X)
    End Function

    ''' <summary>
    ''' Takes the sine-like value first, as Math.Atan2(y, x) does. For a negative cosx the atan
    ''' result is shifted by +pi when sinx &gt;= 0 and by -pi otherwise: (1, -1) gives atan(-1) +
    ''' pi, and (-1, -1) gives atan(1) - pi.
    ''' </summary>
    Function Atan2(ByRef sinx As Double, ByRef cosx As Double) As Double
        If cosx <> 0 Then
            If cosx >= 0 Then
                Return Math.Atan(sinx / cosx)
            Else
                If sinx >= 0 Then
                    Return Math.Atan(sinx / cosx) + pi
                Else
                    Return Math.Atan(sinx / cosx) - pi
                End If
            End If
        Else
            ' With cosx = 0 and sinx = 0 this branch returns pi * -0.5.
            If sinx > 0 Then
                Return pi * 0.5
            Else
                Return pi * -0.5
            End If
        End If
    End Function

    ''' <summary>
    ''' Unlike Atan2, a negative cosine always adds pi, and a zero cosine with non-positive sine
    ''' gives 3*pi/2, so results run from just above -pi/2 up to 3*pi/2.
    ''' </summary>
    Function Actan(ByVal sinx As Double, ByVal cosx As Double) As Double
        If cosx = 0 Then
            If sinx > 0 Then
                Return pi / 2
            Else
                Return 3 * pi / 2
            End If
        Else
            If cosx > 0 Then
                Return Math.Atan(sinx / cosx)
            Else
                Return pi + Math.Atan(sinx / cosx)
            End If
        End If
    End Function

    Function Cube(ByRef X As Double) As Double
        Return X * X * X
    End Function

    ''' <summary>
    ''' Floored remainder: Modulo(-1, 3) = -1 - Int(-0.333)*3 = -1 + 3 = 2, so for positive Y the
    ''' result falls in [0, Y).
    ''' </summary>
    Function Modulo(ByRef X As Double, ByRef Y As Double) As Double
        Modulo = X - Int(X / Y) * Y
        If Modulo < 0 Then Modulo += Y
    End Function

    ''' <summary>
    ''' Wraps an angle into [0, 2*pi) through Modulo.
    ''' </summary>
    Function Mod2pi(ByRef X As Double) As Double
        Return Modulo(X, 2 * pi)
    End Function

    ''' <summary>
    ''' Percentage of X over Y, rounded half up and clamped to 0..100; a Y below 1.0E-08, zero or
    ''' negative included, counts as complete. Example: 1 of 3 gives Int(33.33 + 0.5) = 33.
    ''' </summary>
    Function progress(ByRef X As Double, ByRef Y As Double) As Int16
        If Y < 1.0E-08 Then
            progress = 100
        Else
            progress = CShort(Math.Min(100, Math.Max(0, Int(X / Y * 100 + 0.5))))
        End If
    End Function


    ''' <summary>
    ''' The comparison is strict, so a difference exactly equal to delta returns False.
    ''' </summary>
    Function almostEqual(ByRef X As Double, ByRef Y As Double, ByRef delta As Double) As Boolean
        If Math.Abs(X - Y) < delta Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Axis must be exactly "X", "Y" or "Z", matched case-sensitively; any other string matches no
    ''' case and returns the all-zero matrix from the Dim.
    ''' </summary>
    Function RotationMatrix(ByRef axis As String, ByRef angle As Double) As Double(,)

        Dim R(2, 2) As Double
        Select Case axis
            Case "X"
                R(0, 0) = 1
                R(0, 1) = 0
                R(0, 2) = 0
                R(1, 0) = 0
                R(1, 1) = Math.Cos(angle)
                R(1, 2) = -Math.Sin(angle)
                R(2, 0) = 0
                R(2, 1) = Math.Sin(angle)
                R(2, 2) = Math.Cos(angle)
            Case "Y"
                R(0, 0) = Math.Cos(angle)
                R(0, 1) = 0
                R(0, 2) = Math.Sin(angle)
                R(1, 0) = 0
                R(1, 1) = 1
                R(1, 2) = 0
                R(2, 0) = -Math.Sin(angle)
                R(2, 1) = 0
                R(2, 2) = Math.Cos(angle)
            ' Each case rotates counterclockwise about its axis for positive angles; for Z with
            ' cosine 0 and sine 1, the vector (1,0,0) maps to the first column (0,1,0).
            Case "Z"
                R(0, 0) = Math.Cos(angle)
                R(0, 1) = -Math.Sin(angle)
                R(0, 2) = 0
                R(1, 0) = Math.Sin(angle)
                R(1, 1) = Math.Cos(angle)
                R(1, 2) = 0
                R(2, 0) = 0
                R(2, 1) = 0
                R(2, 2) = 1
        End Select

        RotationMatrix = R
    End Function

    ''' <summary>
    ''' Row-by-column product m1·m2, so argument order matters; only indices 0 to 2 are read.
    ''' </summary>
    Function MatrixProd(ByRef m1 As Double(,), ByRef m2 As Double(,)) As Double(,)
        Dim i As Integer, j As Integer
        Dim m1m2(2, 2) As Double

        For i = 0 To 2
            For j = 0 To 2
                m1m2(i, j) = m1(i, 0) * m2(0, j) + m1(i, 1) * m2(1, j) + m1(i, 2) * m2(2, j)
            Next
        Next

        MatrixProd = m1m2
    End Function

    Function MatrixAdd(ByRef m1 As Double(,), ByRef m2 As Double(,)) As Double(,)
        Dim i As Integer, j As Integer
        Dim m1m2(2, 2) As Double

        For i = 0 To 2
            For j = 0 To 2
                m1m2(i, j) = m1(i, j) + m2(i, j)
            Next
        Next

        MatrixAdd = m1m2
    End Function

    Function MatrixMultScalar(ByRef m As Double(,), ByRef k As Double) As Double(,)
        Dim i As Integer, j As Integer
        Dim km(2, 2) As Double

        For i = 0 To 2
            For j = 0 To 2
                km(i, j) = k * m(i, j)
            Next
        Next

        MatrixMultScalar = km
    End Function

    ''' <summary>
    ''' Adds mass·(|d|²I − d dᵀ) to m, where d = dest − start, the parallel-axis shift of an inertia
    ''' tensor. Example: d = (1,0,0) with mass 2 adds 2 to the (1,1) and (2,2) entries and nothing
    ''' elsewhere.
    ''' </summary>
    Function Huygens(ByRef m As Double(,), ByRef mass As Double, ByRef start As vector, ByRef dest As vector) As Double(,)
        Dim ax As Double
        Dim ay As Double
        Dim az As Double
        Dim m2(2, 2) As Double

        ax = dest.X - start.X
        ay = dest.Y - start.Y
        az = dest.Z - start.Z

        m2(0, 0) = ay ^ 2 + az ^ 2
        m2(0, 1) = -ax * ay
        m2(0, 2) = -ax * az

        m2(1, 0) = -ax * ay
        m2(1, 1) = ax ^ 2 + az ^ 2
        m2(1, 2) = -ay * az

        m2(2, 0) = -ax * az
        m2(2, 1) = -ay * az
        m2(2, 2) = ax ^ 2 + ay ^ 2

        Return MatrixAdd(m, MatrixMultScalar(m2, mass))
    End Function

    ''' <summary>
    ''' Computes R(−angle)·m·R(angle); since R(−angle) is the transpose of R(angle), this
    ''' re-expresses m in axes turned by angle about the named axis. An unknown axis name makes both
    ''' factors zero, so the result is zero.
    ''' </summary>
    Function MatrixNewBasis_FromRotation(ByRef m As Double(,), ByRef axis As String, ByRef angle As Double) As Double(,)
        Dim r1 As Double(,)
        Dim r2 As Double(,)

        r1 = RotationMatrix(axis, angle)
        r2 = RotationMatrix(axis, -angle)

        MatrixNewBasis_FromRotation = MatrixProd(MatrixProd(r2, m), r1)
    End Function

End Module
