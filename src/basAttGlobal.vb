' Holds the attitude simulation's shared state as module-level variables: masses, centres of
' gravity, inertia tensors, per-face surface coefficients, damper parameters and constants, all
' read and written directly by other modules.
Imports System.Math
Imports System.IO.StreamReader
Module basAttGlobal

    ' --------------------------------------------------------------------------------------------------
    ' Global Attitude variables
    ' --------------------------------------------------------------------------------------------------

    Public SatMass As Double
    Public BodyMass As Double

    ' Dimension 3
    Public jet(2), JR(2), om(2), OMp(2), OMin(2), OMin0(2) As Double
    Public jet_control(2) As Integer
    Public dipole_sat, dipsat_passive, dipsat_active, dipsat_control As vector
    Public SatCG, BodyCG As vector

    ' Dimension 6
    Public vect_face(5) As vector
    ''' <summary>
    ''' Each array has six entries, indices 0 to 5, aligned with vect_face so that one index
    ''' describes one face.
    ''' </summary>
    Public Cr_solar(5), Cd_solar(5), Cn_aero(5), Ct_aero(5), yd(5), yi(5), omega(5), omega0(5) As Double

    ' Dimension 3,3
    Public SatInertia(2, 2), BodyInertia(2, 2) As Double

    ' Dimension 9
    Public yi0(8) As Double

    ' Dimension 3 Damping chamber (one for each dampers)
    Public DampersMass(2), zd(2), zdp(2), zdpp(2), DampersDist(2), c(2), kd(2) As Double

    ' Others constants
    Public Const PS As Double = 0.000004644 ' Solar constant (N/m2)
    Public GravityMass As Double
    Public GravityDist As vector
    Public Const eps As Double = 1.0E-21

End Module
