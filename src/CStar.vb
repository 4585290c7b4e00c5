'Classe representant une Etoile
'il lui faut un fonction d'initialisation a partir de ligne de din80.GIF

Imports System.Math
Public Class CStar

    Private m_sinDec As Single
    Private m_cosDec As Single
    Private m_sinAsc As Single
    Private m_cosAsc As Single
    Private m_ad As Single
    Private m_dec As Single
    Private m_mg As Single

    ''' <summary>
    ''' Parses one fixed-column catalogue line. A null or empty line leaves every value at zero; a
    ''' blank or non-numeric field makes CSng throw, and CSng reads decimals with the current
    ''' culture.
    ''' </summary>
    Public Sub initStarFromLine(ByVal sLine As String)
        Dim starNo As String
        Dim starMg As String
        Dim starClasse As String
        Dim starAdh As String
        Dim starAdm As String
        Dim starAds As String
        Dim starDecd As String
        Dim starDecm As String
        Dim starDecs As String
        Dim starFinLigne As String

        starNo = ""
        starMg = ""
        starClasse = ""
        starAdh = ""
        starAdm = ""
        starAds = ""
        starDecd = ""
        starDecm = ""
        starDecs = ""
        starFinLigne = ""

        If Not String.IsNullOrEmpty(sLine) Then
            splitLine(sLine, starNo, starMg, starClasse, starAdh, starAdm, starAds, _
                        starDecd, starDecm, starDecs, starFinLigne)

            'initialisation par conversion des variables lues a partir de din80
            Dec = Abs(CSng(starDecd)) + CSng(starDecm) / 60 + CSng(starDecs) / 3600
            Dec = Dec * PI / 180
            If starDecd.Trim().StartsWith("-") Then Dec = -Dec

            ' 15° per hour, 0.25° per minute, 1/240° per second: 6 h 45 m 9 s gives 101.2875°.
            Ad = CSng(15 * CSng(starAdh) + 0.25 * CSng(starAdm) + (1 / 240) * CSng(starAds))
            Ad = Ad * PI / 180

            ' Sines and cosines are stored with the angles; anything that sets Ad or Dec must
            ' update them too, as copy does.
            cosDec = CSng(Cos(Dec))
            sinDec = CSng(Sin(Dec))
            sinAsc = CSng(Sin(Ad))
            cosAsc = CSng(Cos(Ad))
            Mg = CSng(starMg)
        End If
    End Sub
    Public Sub copy(ByVal star1 As CStar)
        Ad = star1.Ad
        cosAsc = star1.cosAsc
        cosDec = star1.cosDec
        Dec = star1.Dec
        Mg = star1.Mg
        sinAsc = star1.sinAsc
        sinDec = star1.sinDec
    End Sub

    ''' <summary>
    ''' Columns by 1-based position: 1–5 number, 6–10 magnitude, 11–15 class, 16–17 hours, 18–19
    ''' minutes, 20–25 seconds, 26–28 signed degrees, 29–30 minutes, 31–35 seconds, 36–37 remainder.
    ''' Mid returns shorter or empty strings past the line's end.
    ''' </summary>
    Public Sub splitLine(ByRef sLine As String, ByRef sNb As String, ByRef sMg As String, _
                    ByRef sClasse As String, ByRef sAdh As String, ByRef sAdm As String, _
                    ByRef sAds As String, ByRef sDecd As String, ByRef sDecm As String, _
                    ByRef sDecs As String, ByRef sFin As String)
        Dim lenNb As Integer
        Dim lenMg As Integer
        Dim lenClasse As Integer
        Dim lenAdh As Integer
        Dim lenAdm As Integer
        Dim lenAds As Integer
        Dim lenDecd As Integer
        Dim lenDecm As Integer
        Dim lenDecs As Integer
        Dim lenFin As Integer
        Dim iStart As Integer

        lenNb = 5
        lenMg = 5
        lenClasse = 5
        lenAdh = 2
        lenAdm = 2
        lenAds = 6
        lenDecd = 3
        lenDecm = 2
        lenDecs = 5
        lenFin = 2
        iStart = 1

        sNb = Mid(sLine, iStart, lenNb)
        iStart = iStart + lenNb

        sMg = Mid(sLine, iStart, lenMg)
        iStart = iStart + lenMg

        sClasse = Mid(sLine, iStart, lenClasse)
        iStart = iStart + lenClasse

        sAdh = Mid(sLine, iStart, lenAdh)
        iStart = iStart + lenAdh

        sAdm = Mid(sLine, iStart, lenAdm)
        iStart = iStart + lenAdm

        sAds = Mid(sLine, iStart, lenAds)
        iStart = iStart + lenAds

        sDecd = Mid(sLine, iStart, lenDecd)
        iStart = iStart + lenDecd

        sDecm = Mid(sLine, iStart, lenDecm)
        iStart = iStart + lenDecm

        sDecs = Mid(sLine, iStart, lenDecs)
        iStart = iStart + lenDecs

        sFin = Mid(sLine, iStart, lenFin)
    End Sub

    'Property
    Public Property Ad() As Single
        Get
            Ad = m_ad
        End Get
        Set(ByVal value As Single)
            m_ad = value
        End Set
    End Property
    Public Property cosAsc() As Single
        Get
            cosAsc = m_cosAsc
        End Get
        Set(ByVal value As Single)
            m_cosAsc = value
        End Set
    End Property
    Public Property cosDec() As Single
        Get
            cosDec = m_cosDec
        End Get
        Set(ByVal value As Single)
            m_cosDec = value
        End Set
    End Property
    Public Property Dec() As Single
        Get
            Dec = m_dec
        End Get
        Set(ByVal value As Single)
            m_dec = value
        End Set
    End Property
    Public Property Mg() As Single
        Get
            Mg = m_mg
        End Get
        Set(ByVal value As Single)
            m_mg = value
        End Set
    End Property
    Public Property sinAsc() As Single
        Get
            sinAsc = m_sinAsc
        End Get
        Set(ByVal value As Single)
            m_sinAsc = value
        End Set
    End Property
    Public Property sinDec() As Single
        Get
            sinDec = m_sinDec
        End Get
        Set(ByVal value As Single)
            m_sinDec = value
        End Set
    End Property
End Class
