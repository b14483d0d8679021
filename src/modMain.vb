' Holds the settings shared with the settings form and the math that turns Maidenhead locators
' into positions, distances and bearings. Loc2Breite and Loc2Laenge convert a locator to latitude
' and longitude in degrees. EntfernungB and RichtungHin take such pairs, longitude first, and
' return the central angle in radians and the bearing in degrees. RichtungHin uses DeltaLaenge to
' choose east or west and also leaves its unsigned bearing in RHin.
Imports System
Imports System.Reflection
Imports System.IO
Imports System.Security.Principal

Module modMain

    Public Enum USER_PRIV
        USER_PRIV_GUEST = 0
        USER_PRIV_USER = 1
        USER_PRIV_POWERUSER = 2
        USER_PRIV_ADMIN = 3
    End Enum

    ''' <summary>
    ''' Earth's equatorial radius in kilometres; multiplying the radian angle from EntfernungB by it
    ''' gives kilometres.
    ''' </summary>
    Public RE As Double = 6378.137
    Public PI As Double = 3.141592653589793
    Public BreiteGBgms As Byte = 0
    Public LaengeGLgms As Byte = 0
    Public BreiteGBG As Byte = 0
    Public LaengeGLG As Byte = 0
    ''' <summary>
    ''' RichtungHin stores here the bearing between 0 and 180 degrees, before it is mapped into the
    ''' western half.
    ''' </summary>
    Public RHin As Double
    Public RHer As Double

    Public txtUser As String

    Public Pfad As String

    Public sCall As String
    Public sLocator As String
    Public dOffset As Double

    Public Function App_Path() As String

        App_Path = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase())

    End Function

    ''' <summary>
    ''' Sums the latitude steps of characters 2, 4, 6, 8 and 10: a letter counted from A is worth
    ''' 10°, a digit 1°, a letter 2.5', a digit 15" and a letter 15/24". At length 2, 4, 6, 8 or 10
    ''' the last character also adds half its step, giving the cell centre, and then 90 is
    ''' subtracted. For "JO62", O gives 140 and 2 gives 2.5, so the result is 52.5. Any runtime
    ''' error returns 0.
    ''' </summary>
    Public Function Loc2Breite(ByVal sLoc As String) As Double

        On Error GoTo Ende

        Dim dGBRange As Double
        Dim dGBsquare As Double
        Dim dGBSub As Double
        Dim dGBhSub As Double
        Dim dGBextSub As Double
        Dim dGBloc As Double

        Select Case Len(sLoc)
            Case 2
                dGBRange = ((Asc(Mid(sLoc, 2, 1)) - 65) * 10) + 5
            Case Is > 2
                dGBRange = (Asc(Mid(sLoc, 2, 1)) - 65) * 10
        End Select

        Select Case Len(sLoc)
            Case 4
                dGBsquare = ((Asc(Mid(sLoc, 4, 1)) - 48) * 1) + 0.5
            Case Is > 4
                dGBsquare = (Asc(Mid(sLoc, 4, 1)) - 48) * 1
        End Select

        Select Case Len(sLoc)
            Case 6
                dGBSub = (((Asc(Mid(sLoc, 6, 1)) - 65) * 2.5) / 60) + (2.5 / 60 / 2)
            Case Is > 6
                dGBSub = ((Asc(Mid(sLoc, 6, 1)) - 65) * 2.5) / 60
        End Select

        Select Case Len(sLoc)
            Case 8
                dGBhSub = (((Asc(Mid(sLoc, 8, 1)) - 48) * 15) / 3600) + (15 / 3600 / 2)
            Case Is > 8
                dGBhSub = ((Asc(Mid(sLoc, 8, 1)) - 48) * 15) / 3600
        End Select

        Select Case Len(sLoc)
            Case 10
                dGBextSub = (((Asc(Mid(sLoc, 10, 1)) - 65) * (15 / 24) / 3600) + ((15 / 24) / 3600 / 2))
            Case Is > 10
                dGBextSub = ((Asc(Mid(sLoc, 10, 1)) - 65) * (15 / 24) / 3600)
        End Select

        sLoc = Nothing

        dGBloc = (dGBRange + dGBsquare + dGBSub + dGBhSub + dGBextSub) - 90

        Loc2Breite = dGBloc
        Exit Function
Ende:
        Loc2Breite = 0
        Exit Function

    End Function

    ''' <summary>
    ''' Longitude works the same way on characters 1, 3, 5, 7 and 9, with doubled steps (20°, 2°,
    ''' 5', 30", 30/24") and an offset of 180. "JO62" gives 180 + 12 + 1 − 180 = 13.
    ''' </summary>
    Public Function Loc2Laenge(ByVal sLoc As String) As Double

        On Error GoTo Ende

        Dim dGLRange As Double
        Dim dGLsquare As Double
        Dim dGLSub As Double
        Dim dGLhSub As Double
        Dim dGLextSub As Double
        Dim dGLloc As Double

        Select Case Len(sLoc)
            Case 2
                dGLRange = ((Asc(Mid(sLoc, 1, 1)) - 65) * 20) + 10
            Case Is > 2
                dGLRange = (Asc(Mid(sLoc, 1, 1)) - 65) * 20
        End Select

        Select Case Len(sLoc)
            Case 4
                dGLsquare = ((Asc(Mid(sLoc, 3, 1)) - 48) * 2) + 1
            Case Is > 4
                dGLsquare = (Asc(Mid(sLoc, 3, 1)) - 48) * 2
        End Select

        Select Case Len(sLoc)
            Case 6
                dGLSub = ((Asc(Mid(sLoc, 5, 1)) - 65) * 5) / 60 + ((5 / 60) / 2)
            Case Is > 6
                dGLSub = ((Asc(Mid(sLoc, 5, 1)) - 65) * 5) / 60
        End Select

        Select Case Len(sLoc)
            Case 8
                dGLhSub = ((Asc(Mid(sLoc, 7, 1)) - 48) * 30) / 3600 + ((30 / 3600) / 2)
            Case Is > 8
                dGLhSub = ((Asc(Mid(sLoc, 7, 1)) - 48) * 30) / 3600
        End Select

        Select Case Len(sLoc)
            Case 10
                dGLextSub = ((Asc(Mid(sLoc, 9, 1)) - 65) * (30 / 24) / 3600) + (((30 / 24) / 2) / 3600)
            Case Is > 10
                dGLextSub = ((Asc(Mid(sLoc, 9, 1)) - 65) * (30 / 24) / 3600)
        End Select
        sLoc = Nothing

        dGLloc = (dGLRange + dGLsquare + dGLSub + dGLhSub + dGLextSub) - 180

        Loc2Laenge = dGLloc

        Exit Function
Ende:
        Loc2Laenge = 0
        Exit Function

    End Function

    ''' <summary>
    ''' Uses the spherical law of cosines: the cosine of the central angle is built from both
    ''' latitudes and the longitude difference, and Acos returns the angle in radians.
    ''' </summary>
    Public Function EntfernungB(ByVal eLaenge As Double, ByVal eBreite As Double, ByVal fLaenge As Double, ByVal fBreite As Double) As Double
        Dim erg As Double

        erg = Math.Sin(eBreite * PI / 180) * Math.Sin(fBreite * PI / 180) + Math.Cos(eBreite * PI / 180) * Math.Cos(fBreite * PI / 180) * Math.Cos((fLaenge - eLaenge) * PI / 180)
        EntfernungB = Math.Acos(erg)
    End Function

    ''' <summary>
    ''' test is proportional to the northward part of the path and RH is the cosine of the central
    ''' angle. So test / √(1 − RH²) is the cosine of the bearing, and Acos yields 0 to 180°. From
    ''' 0°,0° to 0°N 10°E, test is 0, giving 90. Toward 10°W, DeltaLaenge is negative and 360 − 90
    ''' gives 270.
    ''' </summary>
    Public Function RichtungHin(ByVal eLaenge As Double, ByVal eBreite As Double, ByVal fLaenge As Double, ByVal fBreite As Double) As Double

        On Error GoTo Ende

        Dim eBreiteRad As Double
        Dim fBreiteRad As Double
        Dim RH As Double
        Dim DeltaL As Single
        Dim erg As Double
        Dim test As Double

        eBreiteRad = eBreite * PI / 180
        fBreiteRad = fBreite * PI / 180

        test = Math.Cos(eBreiteRad) * Math.Sin(fBreiteRad) - Math.Cos((eLaenge - fLaenge) * PI / 180) * Math.Cos(fBreiteRad) * Math.Sin(eBreiteRad)
        RH = Math.Cos((eLaenge - fLaenge) * PI / 180) * Math.Cos(eBreiteRad) * Math.Cos(fBreiteRad) + Math.Sin(eBreiteRad) * Math.Sin(fBreiteRad)

        ' Coincident points give an RH of 1, whose root of zero would be divided by; the clamp
        ' keeps that root positive.
        If RH = 1 Then RH = 0.999999
        RHin = Math.Acos((test / Math.Sqrt(1 - RH * RH))) * 180 / PI

        test = Math.Round(test / Math.Sqrt(1 - RH * RH), 14)
        If test = 1.0 Then RHin = 0

        DeltaL = DeltaLaenge(eLaenge, fLaenge)

        ' Format to "0.0" followed by CDbl rounds the bearing to one decimal.
        If DeltaL > 0 And DeltaL <= 360 Then erg = CDbl(Format(RHin, "0.0"))
        If DeltaL <= 0 Then
            erg = (360 - RHin)
            erg = CDbl(Format(erg, "0.0"))
        End If
        RichtungHin = erg
        Exit Function
Ende:
        RichtungHin = 0
        Exit Function
    End Function

    ''' <summary>
    ''' Truncates toward zero by way of text. The number is formatted with ten decimals, the local
    ''' separator becomes a comma, and the digits before it are converted: 12.75 gives 12 and −3.9
    ''' gives −3. A value just below an integer can round up first, so 0.99999999999 gives 1.
    ''' </summary>
    Public Function Dbl2Int(ByVal ZahlDbl As Double) As Integer

        Dim sDBL As String

        sDBL = Replace(Format(ZahlDbl, "0.0000000000"), Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator, ",")

        If InStr(sDBL, ",") = 0 Then
            Dbl2Int = sDBL
            sDBL = Nothing
            Exit Function
        End If

        Dbl2Int = Mid(sDBL, 1, InStr(sDBL, ",") - 1)
        sDBL = Nothing
        Exit Function

    End Function

    ''' <summary>
    ''' Returns the foreign longitude minus the own longitude, wrapped into −180..180 with east
    ''' positive. Beyond ±180 the short way round is 360 − |difference|, with its sign set to the
    ''' opposite side. Own 170 and foreign −170 gives −340, so 20 east; own −170 and foreign 170
    ''' gives −20.
    ''' </summary>
    Public Function DeltaLaenge(ByVal eigeneLaenge As Double, ByVal fremdeLaenge As Double) As Double

        'Liefert delta Laenge von f(remd) gesehen von e(igen)

        Dim dL As Double
        Dim Temp As Double

        dL = fremdeLaenge - eigeneLaenge

        If (Math.Abs(dL) > 180) Then

            Temp = 360 - Math.Abs(dL)

            If (Temp > 180) Then
                Temp = dL - 360
                Temp = 360 + Temp
                dL = Temp - 360
            Else
                dL = Temp
            End If

        End If

        If (fremdeLaenge - eigeneLaenge < -180) Then DeltaLaenge = dL
        If (fremdeLaenge - eigeneLaenge > 180) Then DeltaLaenge = -dL
        If (fremdeLaenge - eigeneLaenge >= -180 And fremdeLaenge - eigeneLaenge <= 180) Then DeltaLaenge = dL

    End Function

    Public Function BenutzerName() As String

        Dim Benutzer As WindowsPrincipal = New WindowsPrincipal _
                                            (WindowsIdentity.GetCurrent())

        With Benutzer
            Dim sName As String = .Identity.Name

            BenutzerName = sName.Substring(sName.IndexOf("\") + 1)
            sName = Nothing

        End With

    End Function

End Module
