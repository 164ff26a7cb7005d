' Converts coordinates between ETRS89 latitude/longitude and two planar systems tagged 70 and 30,
' using converter objects whose doCompTrans returns 0 on success and exposes results through
' getters. Each Transform method returns "Done", "Input Data Errors!" for a nonzero status, or an
' exception message. It writes its ByRef outputs only on success. The planar-to-planar methods
' chain two calls through ETRS89. dV holds grid file names and constants, deg_ddmmss splits
' decimal degrees, and Stereo_FiLa_NE projects latitude/longitude onto a plane.
Namespace TransDAT
Public Class Transform

    Public Shared Function ETRS89toST70(ByVal lat As Double, ByVal lon As Double, ByRef x70 As Double, ByRef y70 As Double) As String

        Dim rezultat As String = ""

        Try
            Dim conv As ETRS89Stereo7030HMN = New ETRS89Stereo7030HMN()
            ' Height is passed as 0.0, and the last argument selects the target system by its tag.
            Dim status As Integer = conv.doCompTrans(lat, lon, 0.0, 70)
            If status = 0 Then

                ' For the 70 system, North goes to x70 and East to y70.
                x70 = conv.getNorth
                y70 = conv.getEast

                rezultat = "Done"

            Else

                rezultat = "Input Data Errors!"

            End If

            Return rezultat

        Catch ex As Exception
            rezultat = ex.Message
        End Try

        Return rezultat
    End Function

    Public Shared Function ST70toETRS89(ByVal x70 As Double, ByVal y70 As Double, ByRef lat As Double, ByRef lon As Double) As String

        Dim rezultat As String = ""

        Try
            Dim conv As Stereo7030HMNETRS89 = New Stereo7030HMNETRS89()
            Dim status As Integer = conv.doCompTrans(y70, x70, 0.0, 70)
            If status = 0 Then

                lat = conv.getphi
                lon = conv.getla
                rezultat = "Done"
            Else

                rezultat = "Input Data Errors!"

            End If

            Return rezultat

        Catch ex As Exception
            rezultat = ex.Message
        End Try

        Return rezultat
    End Function

    Public Shared Function ETRS89toST30(ByVal lat As Double, ByVal lon As Double, ByRef x30 As Double, ByRef y30 As Double) As String

        Dim rezultat As String = ""

        Try
            Dim conv As ETRS89Stereo7030HMN = New ETRS89Stereo7030HMN()
            Dim status As Integer = conv.doCompTrans(lat, lon, 0.0, 30)
            If status = 0 Then

                ' For the 30 system, East goes to x30 and North to y30, the opposite of the 70
                ' case.
                x30 = conv.getEast
                y30 = conv.getNorth

                rezultat = "Done"
            Else

                rezultat = "Input Data Errors!"

            End If

            Return rezultat

        Catch ex As Exception
            rezultat = ex.Message
        End Try

        Return rezultat
    End Function

    Public Shared Function ST30toETRS89(ByVal x30 As Double, ByVal y30 As Double, ByRef lat As Double, ByRef lon As Double) As String

        Dim rezultat As String = ""
        Try
            Dim conv As Stereo7030HMNETRS89 = New Stereo7030HMNETRS89()
            Dim status As Integer = conv.doCompTrans(x30, y30, 0.0, 30)
            If status = 0 Then
                lat = conv.getphi
                lon = conv.getla

                rezultat = "Done"

            Else

                rezultat = "Input Data Errors!"

            End If

            Return rezultat

        Catch ex As Exception
            rezultat = ex.Message
        End Try

        Return rezultat
    End Function

    Public Shared Function ST30toST70(ByVal x30 As Double, ByVal y30 As Double, ByRef x70 As Double, ByRef y70 As Double) As String
        Try
            Dim la As Double = 0.0
            Dim phi As Double = 0.0
            ' If the first step does not return "Done", its message is returned unchanged and x70
            ' and y70 are left untouched.
            Dim rezultat As String = ST30toETRS89(x30, y30, phi, la)
            If (rezultat = "Done") Then
                Dim degDDMMSS As deg_ddmmss
                degDDMMSS = New deg_ddmmss()
                ' The degree breakdown is only printed to debug output and does not change the
                ' result.
                degDDMMSS.degToDMS(la)
                Debug.Print(degDDMMSS.getdd & " " & degDDMMSS.getmm & " " & degDDMMSS.getss)

                ' The status string of the second step becomes the final result.
                Return ETRS89toST70(phi, la, x70, y70)
            End If

            Return rezultat
        Catch ex As Exception
            Return ex.Message

        End Try
    End Function

    Public Shared Function ST70toST30(ByVal x70 As Double, ByVal y70 As Double, ByRef x30 As Double, ByRef y30 As Double) As String
        Try
            Dim phi As Double = 0.0
            Dim la As Double = 0.0
            Dim rezultat As String = ST70toETRS89(x70, y70, phi, la)
            If (rezultat = "Done") Then

                Return ETRS89toST30(phi, la, x30, y30)
            End If

            Return rezultat
        Catch ex As Exception
            Return ex.Message

        End Try
    End Function

End Class

Public Class dV
    Public Const NameFilegrdz As String = "EGG97_QGRJ.GRD"
    Public Const NameFilegrd_R As String = "ETRS89_KRASOVSCHI42_2DJ.GRD"
    Public Const NameFilegrd_B As String = "ETRS89_Stereo30_2DJ.GRD"


    ''' <summary>
    ''' Semi-major axis in metres and inverse flattening, as the names say. With these values, b in
    ''' doConversion1 comes to about 6356752.314.
    ''' </summary>
    Public Const A_ETRS89 As Double = 6378137.0
    Public Const INV_F_ETRS89 As Double = 298.257222101

    Public Const tE_OS_St70 As Double = 119.7358
    Public Const tN_OS_St70 As Double = 31.8051
    Public Const dm_OS_St70 As Double = 0.11559991
    Public Const Rz_OS_St70 As Double = -0.22739706
    ''' <summary>
    ''' The reverse St70 set is the exact negation of the forward set.
    ''' </summary>
    Public Const tE_St70_OS As Double = -119.7358
    Public Const tN_St70_OS As Double = -31.8051
    Public Const dm_St70_OS As Double = -0.11559991
    Public Const Rz_St70_OS As Double = 0.22739706

    Public Const tE_OS_St30 As Double = -32701.361
    Public Const tN_OS_St30 As Double = 13962.1632
    Public Const dm_OS_St30 As Double = 13.97707176
    Public Const Rz_OS_St30 As Double = -1006.26886396
    ''' <summary>
    ''' The reverse St30 set is not the exact negation of the forward set, so each direction needs
    ''' its own constants.
    ''' </summary>
    Public Const tE_St30_OS As Double = 32768.6284
    Public Const tN_St30_OS As Double = -13802.2702
    Public Const dm_St30_OS As Double = -13.97689927
    Public Const Rz_St30_OS As Double = 1006.26886393

End Class

#Region "deg_ddmmss"
Public Class deg_ddmmss
    Dim dd, mm, ss As Double
    ''' <summary>
    ''' Each part is truncated toward zero. For 25.5125, dd is 25, mm is Truncate(30.75) = 30 and ss
    ''' is 0.75 × 60 = 45. For a negative input, all three parts come out negative.
    ''' </summary>
    Sub degToDMS(ByVal deg As Double)
        dd = Math.Truncate(deg)
        mm = Math.Truncate((deg - dd) * 60.0)
        ss = ((deg - dd) * 60 - mm) * 60.0
    End Sub
    ReadOnly Property getdd() As Double
        Get
            Return dd
        End Get
    End Property
    ReadOnly Property getmm() As Double
        Get
            Return mm
        End Get
    End Property
    ReadOnly Property getss() As Double
        Get
            Return ss
        End Get
    End Property
End Class
#End Region

''' <summary>
''' Built from a semi-major axis and an inverse flattening. North and East stay 0 until
''' doConversion1 has run.
''' </summary>
Public Class Stereo_FiLa_NE
    Dim a As Double
    Dim nf As Double
    Dim North, East As Double

    Sub New(ByVal ca As Double, ByVal cnf As Double)
        a = ca
        nf = cnf
    End Sub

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
    ''' Fi and La are in radians, like Fi0 and La0.
    ''' </summary>
    Sub doConversion1(ByVal Fi As Double, ByVal La As Double)
        Dim b, alphaLS As Double
        Dim Fi0 As Double = 0.8028514559173915 ' 46 grade
        Dim cK, eu, e, Bp, BLS, k0 As Double
        Dim La0 As Double = 0.4363323129985824 ' 25 grade

        k0 = 0.99975
        ' Here e is the flattening, b is the semi-minor axis and eu is the first eccentricity.
        e = 1.0 / nf
        b = a * (1 - e)
        eu = Math.Sqrt((a * a - b * b) / (a * a))
        Dim Lp, eta2, R, tFi0, tFi, qFi, UFi As Double
        Dim w As Double = Math.Sqrt(1 - eu * eu * Math.Sin(Fi0) * Math.Sin(Fi0))
        ' This first value is the meridian radius at Fi0. The next line takes the square root of
        ' its product with a/w, giving the mean of the two principal radii at Fi0.
        R = a * (1 - eu * eu) / (w * w * w)
        R = Math.Sqrt(R * a / w)
        ' eta2 scales longitude differences in the step from ellipsoid to sphere.
        eta2 = Math.Sqrt(1 + eu * eu * Math.Cos(Fi0) * Math.Cos(Fi0) * Math.Cos(Fi0) * Math.Cos(Fi0) / (1 - eu * eu))
        tFi0 = (1.0 + Math.Sin(Fi0)) / (1.0 - Math.Sin(Fi0))
        tFi = (1.0 - eu * Math.Sin(Fi0)) / (1.0 + eu * Math.Sin(Fi0))
        Dim t As Double = Math.Exp(eta2 * Math.Log(tFi0 * Math.Exp(eu * Math.Log(tFi))))
        ' cK is the constant that makes the centre latitude Fi0 map to the sphere latitude BLS
        ' computed just below.
        cK = (eta2 + Math.Sin(Fi0)) * (1.0 - (t - 1.0) / (t + 1.0)) / ((eta2 - Math.Sin(Fi0)) * (1.0 + (t - 1.0) / (t + 1.0)))
        Dim u As Double = cK * t
        BLS = (u - 1.0) / (u + 1.0)
        ' Atan(x / Sqrt(1 - x²)) equals the arcsine of x, so x must lie strictly between -1 and 1.
        BLS = Math.Atan(BLS / Math.Sqrt(1.0 - BLS * BLS))

        qFi = (1 + Math.Sin(Fi)) / (1 - Math.Sin(Fi))
        UFi = (1 - eu * Math.Sin(Fi)) / (1 + eu * Math.Sin(Fi))
        ' The same mapping used for Fi0 turns the input latitude into the sphere latitude Bp.
        w = cK * Math.Exp(eta2 * Math.Log(qFi * Math.Exp(eu * Math.Log(UFi))))
        Bp = (w - 1.0) / (w + 1.0)
        Bp = Math.Atan(Bp / Math.Sqrt(1.0 - Bp * Bp))
        Lp = eta2 * (La - La0) + La0
        ' alphaLS is 1 plus the cosine of the angular distance from the projection centre. It is
        ' the denominator of the planar formulas below.
        alphaLS = 1.0 + Math.Sin(Bp) * Math.Sin(BLS) + Math.Cos(Bp) * Math.Cos(BLS) * Math.Cos(Lp - La0) 'alphaLs
        East = 2.0 * R * k0 * Math.Cos(Bp) * Math.Sin(Lp - La0) / alphaLS
        North = 2.0 * R * k0 * (Math.Cos(BLS) * Math.Sin(Bp) - Math.Sin(BLS) _
            * Math.Cos(Bp) * Math.Cos(Lp - La0)) / alphaLS
        ' After scaling by k0, 500000 is added to both coordinates, so the projection centre maps
        ' to (500000, 500000).
        North += 500000
        East += 500000
    End Sub

End Class

End Namespace
