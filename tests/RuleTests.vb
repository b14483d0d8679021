''' <summary>The rules of modMain that the distance and bearing rest on.</summary>
Public Class RuleTests

    ' Latitude: field letter * 10, square digit, subsquare letter * 2.5', extended digit * 15", then
    ' half the last cell, less 90. Longitude: twice as wide, less 180. JO = 9, 14; NK = 13, 10.
    <Theory>
    <InlineData("JO", 10.0, 55.0)>
    <InlineData("JO31", 7.0, 51.5)>
    <InlineData("JO31NK", 7.125, 51.4375)>
    <InlineData("JO31NK99", 7.1625, 51.45625)>
    <InlineData("JO31NK99XX", 7.166493, 51.458247)>
    Public Sub LocatorToLongitudeAndLatitude(locator As String, laenge As Double, breite As Double)
        Assert.Equal(laenge, Loc2Laenge(locator), 6)
        Assert.Equal(breite, Loc2Breite(locator), 6)
    End Sub

    <Theory>
    <InlineData(170.0, -170.0, 20.0)>
    <InlineData(-170.0, 170.0, -20.0)>
    Public Sub DeltaLongitudeAcrossDateLine(eigene As Double, fremde As Double, expected As Double)
        Assert.Equal(expected, DeltaLaenge(eigene, fremde), 9)
    End Sub

    ' From 10 E 50 N to 10 E 30 S is due south; along the equator 90 E is east and 90 W is west.
    <Theory>
    <InlineData(10.0, 50.0, 10.0, -30.0, 180.0)>
    <InlineData(0.0, 0.0, 90.0, 0.0, 90.0)>
    <InlineData(0.0, 0.0, -90.0, 0.0, 270.0)>
    Public Sub BearingByQuadrant(eL As Double, eB As Double, fL As Double, fB As Double, expected As Double)
        Assert.Equal(expected, RichtungHin(eL, eB, fL, fB))
    End Sub

End Class
