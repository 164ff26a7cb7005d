' The converters between ETRS89 and Stereo 70 / Stereo 30 used by Transform.
'
' The way is: ETRS89 latitude and longitude <-> the oblique stereographic projection of Stereo_FiLa_NE
' on GRS80 ("OS": 46°N 25°E, k0 0.99975, false origin 500000/500000) <-> a 2D Helmert step with the
' dV parameters to Stereo 70 or Stereo 30.
'
' No correction grid is applied: the grids named in dV (EGG97_QGRJ.GRD, ETRS89_KRASOVSCHI42_2DJ.GRD,
' ETRS89_Stereo30_2DJ.GRD) are official data that are not available here, so the results are those of
' the Helmert step alone, and the height h goes into no step.

Namespace TransDAT

''' <summary>
''' ETRS89 latitude and longitude (decimal degrees) to Stereo 70 (zone 70) or Stereo 30 (zone 30).
''' </summary>
Public Class ETRS89Stereo7030HMN
    Dim North, East As Double

    ReadOnly Property getNorth() As Double
        Get
            Return North
        End Get
    End Property

    ReadOnly Property getEast() As Double
        Get
            Return East
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 on success; 1 when the projection cannot take the point (NaN, |phi| >= 90, or a
    ''' result that is not finite, as at the antipode of the origin); 2 when zone is neither 70 nor 30.
    ''' </summary>
    Function doCompTrans(ByVal phi As Double, ByVal la As Double, ByVal h As Double, ByVal zone As Integer) As Integer
        If Double.IsNaN(phi) OrElse Double.IsNaN(la) OrElse Double.IsInfinity(la) OrElse Math.Abs(phi) >= 90.0 Then
            Return 1
        End If

        Dim os As Stereo_FiLa_NE = New Stereo_FiLa_NE(dV.A_ETRS89, dV.INV_F_ETRS89)
        os.doConversion1(phi * Math.PI / 180.0, la * Math.PI / 180.0)
        Dim n As Double = os.getNorth
        Dim e As Double = os.getEast
        If Not OSHelmert.IsFinite(n) OrElse Not OSHelmert.IsFinite(e) Then
            Return 1
        End If

        Select Case zone
            Case 70
                OSHelmert.Apply(dV.tE_OS_St70, dV.tN_OS_St70, dV.dm_OS_St70, dV.Rz_OS_St70, e, n)
            Case 30
                OSHelmert.Apply(dV.tE_OS_St30, dV.tN_OS_St30, dV.dm_OS_St30, dV.Rz_OS_St30, e, n)
            Case Else
                Return 2
        End Select

        North = n
        East = e
        Return 0
    End Function

End Class

''' <summary>
''' Stereo 70 (zone 70) or Stereo 30 (zone 30) East and North to ETRS89 latitude and longitude
''' (decimal degrees).
''' </summary>
Public Class Stereo7030HMNETRS89
    Dim phi, la As Double

    ReadOnly Property getphi() As Double
        Get
            Return phi
        End Get
    End Property

    ReadOnly Property getla() As Double
        Get
            Return la
        End Get
    End Property

    ''' <summary>
    ''' Returns 0 on success; 1 when no latitude and longitude project to the point (NaN or infinite
    ''' input, or the inverse does not converge); 2 when zone is neither 70 nor 30.
    ''' </summary>
    Function doCompTrans(ByVal east As Double, ByVal north As Double, ByVal h As Double, ByVal zone As Integer) As Integer
        Dim e As Double = east
        Dim n As Double = north

        Select Case zone
            Case 70
                OSHelmert.Apply(dV.tE_St70_OS, dV.tN_St70_OS, dV.dm_St70_OS, dV.Rz_St70_OS, e, n)
            Case 30
                OSHelmert.Apply(dV.tE_St30_OS, dV.tN_St30_OS, dV.dm_St30_OS, dV.Rz_St30_OS, e, n)
            Case Else
                Return 2
        End Select

        Dim Fi, Lam As Double
        If Not OSInverse.doInverse(n, e, Fi, Lam) Then
            Return 1
        End If

        phi = Fi * 180.0 / Math.PI
        la = Lam * 180.0 / Math.PI
        Return 0
    End Function

End Class

''' <summary>
''' The 2D Helmert step between OS and Stereo 70 / Stereo 30, about the origin (0, 0) of the
''' coordinates:
'''   E' = tE + (1 + dm·1e-6)·(E·cos(Rz) − N·sin(Rz))
'''   N' = tN + (1 + dm·1e-6)·(E·sin(Rz) + N·cos(Rz))
''' with dm in ppm and Rz in arc-seconds, positive counter-clockwise from East to North. With these
''' units and this sign, each forward set in dV and its reverse set undo each other to a fraction of a
''' millimetre; the Stereo 30 translations only agree so with this sign of Rz.
''' </summary>
Friend NotInheritable Class OSHelmert

    Private Sub New()
    End Sub

    Shared Sub Apply(ByVal tE As Double, ByVal tN As Double, ByVal dm As Double, ByVal Rz As Double,
                     ByRef E As Double, ByRef N As Double)
        Dim s As Double = 1.0 + dm * 0.000001
        Dim r As Double = Rz * Math.PI / (180.0 * 3600.0)
        Dim e1 As Double = tE + s * (E * Math.Cos(r) - N * Math.Sin(r))
        Dim n1 As Double = tN + s * (E * Math.Sin(r) + N * Math.Cos(r))
        E = e1
        N = n1
    End Sub

    Shared Function IsFinite(ByVal v As Double) As Boolean
        Return Not (Double.IsNaN(v) OrElse Double.IsInfinity(v))
    End Function

End Class

''' <summary>
''' The inverse of Stereo_FiLa_NE on GRS80: Newton's method on the forward projection, with the
''' Jacobian taken by finite differences. Since the residual is always that of the forward projection
''' itself, the result projects back onto the point to within a micrometre.
''' </summary>
Friend NotInheritable Class OSInverse

    Private Sub New()
    End Sub

    ''' <summary>
    ''' North and East are OS coordinates; Fi and La come out in radians. Returns False when the
    ''' iteration does not converge (NaN or infinite input, or a point no latitude and longitude reach).
    ''' </summary>
    Shared Function doInverse(ByVal North As Double, ByVal East As Double, ByRef Fi As Double, ByRef La As Double) As Boolean
        Const Fi0 As Double = 46.0 * Math.PI / 180.0
        Const La0 As Double = 25.0 * Math.PI / 180.0
        Const d As Double = 0.000001 ' about 6 m on the ground
        Const tol As Double = 0.000001 ' metres

        Dim os As Stereo_FiLa_NE = New Stereo_FiLa_NE(dV.A_ETRS89, dV.INV_F_ETRS89)
        Dim rk As Double = dV.A_ETRS89 * 0.99975

        ' Start from the plane approximation around the origin.
        Dim f As Double = Fi0 + (North - 500000.0) / rk
        If Math.Abs(f) >= Math.PI / 2 Then f = Fi0
        Dim l As Double = La0 + (East - 500000.0) / (rk * Math.Cos(f))

        For it As Integer = 1 To 50
            os.doConversion1(f, l)
            Dim rN As Double = North - os.getNorth
            Dim rE As Double = East - os.getEast
            If Math.Sqrt(rN * rN + rE * rE) < tol Then
                Fi = f
                La = l
                Return True
            End If
            Dim n0 As Double = os.getNorth
            Dim e0 As Double = os.getEast

            ' Step in latitude toward the equator, so that it never reaches a pole.
            Dim df As Double = If(f > 0, -d, d)
            os.doConversion1(f + df, l)
            Dim nF As Double = (os.getNorth - n0) / df
            Dim eF As Double = (os.getEast - e0) / df
            os.doConversion1(f, l + d)
            Dim nL As Double = (os.getNorth - n0) / d
            Dim eL As Double = (os.getEast - e0) / d

            Dim det As Double = nF * eL - nL * eF
            Dim sf As Double = (rN * eL - nL * rE) / det
            Dim sl As Double = (nF * rE - rN * eF) / det
            If Not OSHelmert.IsFinite(sf) OrElse Not OSHelmert.IsFinite(sl) Then
                Return False
            End If
            f += sf
            l += sl
            ' Newton has stepped past a pole.
            If Math.Abs(f) >= Math.PI / 2 Then
                Return False
            End If
        Next

        Return False
    End Function

End Class

End Namespace
