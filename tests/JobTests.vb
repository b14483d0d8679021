''' <summary>One test for each job of the program, through the forms as the program joins them.</summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' The culture is captured when the instance is built; xUnit builds one per test, so Dispose
    ''' puts back whatever culture a test such as StopKeepsSlotButClockRuns switched to.
    ''' </summary>
    Private ReadOnly culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Removing beacon.ini after each test keeps one test's settings out of the next program
        ' start.
        File.Delete(IniFile)
        Threading.Thread.CurrentThread.CurrentCulture = culture
    End Sub

    <Fact>
    Public Sub ClockGivesTimeSlotAndBeacon()
        ' The three arguments become beacon.ini's lines in order: call, locator and UTC offset in
        ' hours.
        Dim f = StartMain("dl1abc", "JO31", "0")
        f.cbFrequency.Text = "14,100 kHz"
        ' 7 mod 3 = 1 and 43 \ 10 = 4 give slot "1:40"; 14,100 kHz then carries ring entry ten, ZS6DN.
        f.lblUTC.Text = "14:07:43"
        ' modBeacon is reached by reflection straight after setting the clock, so the test needs
        ' no running timer.
        Raise(f, "modBeacon")
        Assert.Equal("1:40", f.lblRaster.Text)
        Assert.Equal("ZS6DN", f.lblActiveStation.Text)
        ' A full minute: 9 mod 3 = 0 and 5 \ 10 = 0 give "0:00", not "0:0".
        f.lblUTC.Text = "14:09:05"
        Raise(f, "modBeacon")
        Assert.Equal("0:00", f.lblRaster.Text)
    End Sub

    <Fact>
    Public Sub OneBandShowsItsBeaconAndDetails()
        Dim f = StartMain("dl1abc", "JO31", "0")
        f.cbFrequency.Text = "18,110 kHz"
        ' Slot "0:00": 18,110 kHz carries the ring entry one back from 4U1UN, YV5B, whose successor is 4U1UN.
        f.lblUTC.Text = "14:09:05"
        Raise(f, "modBeacon")
        ' Shown lists only visible station labels, so this single entry means every other beacon
        ' on the map is hidden for this band.
        Assert.Equal({"YV5B"}, Shown(f))
        Assert.Equal("YV5B", f.lblActiveStation.Text)
        Assert.Equal("Caracas, Venezuela", f.lblQTH.Text)
        Assert.Equal("FK06NJ", f.lblLocator.Text)
        Assert.Equal("4U1UN", f.lblNext.Text)
    End Sub

    <Fact>
    Public Sub AllBandsShowFiveBeaconsInBandColours()
        Dim f = StartMain("dl1abc", "JO31", "0")
        f.cbFrequency.Text = "All"
        ' The tick with "All" chosen makes the five band labels visible, which the next assert
        ' checks.
        Raise(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        Assert.True({f.lblA1, f.lblA2, f.lblA3, f.lblA4, f.lblA5}.All(Function(l) l.Visible))
        ' Clearing the slot first makes the "0:00" assignment a real change, so the label's
        ' TextChanged handling runs even if the tick had already shown that slot.
        f.lblRaster.Text = ""
        ' Slot "0:00" from 14,100 up to 28,200 kHz: 4U1UN, YV5B, OA4B, LU4AA, CS3B.
        f.lblRaster.Text = "0:00"
        ' Stations yields labels in control order, not band order, so both sides are sorted before
        ' comparing.
        Assert.Equal({"4U1UN", "CS3B", "LU4AA", "OA4B", "YV5B"}, Shown(f).OrderBy(Function(s) s))
        ' Each beacon's colour is the one for its band, from 14,100 kHz (red) up to 28,200 kHz
        ' (fuchsia).
        Assert.Equal({Color.Red, Color.Yellow, Color.Lime, Color.Cyan, Color.Fuchsia},
                     {f.lbl4U1UN, f.lblYV5B, f.lblOA4B, f.lblLU4AA, f.lblCS3B}.Select(Function(l) l.BackColor))
    End Sub

    <Fact>
    Public Sub ChosenFrequencyRecolours()
        Dim f = StartMain("dl1abc", "JO31", "0")
        ' Setting SelectedItem raises the combo box's selection events, which recolour both the
        ' box and the map.
        f.cbFrequency.SelectedItem = "21,150 kHz"
        Assert.Equal(Color.Lime, f.cbFrequency.BackColor)
        ' All eighteen station labels take the chosen band's colour, not only the beacon now
        ' sending.
        Assert.Equal(18, Stations(f).Count(Function(l) l.BackColor = Color.Lime))
    End Sub

    <Fact>
    Public Sub NewBeaconGivesDistanceAndBearing()
        Dim f = StartMain("dl1abc", "JO31", "0")
        ' JO31 is 7 E 51.5 N and OH2B's KP20 is 25 E 60.5 N: the central angle is 13.4224 degrees,
        ' 0.234263 rad * 6378.137 = 1494.2 km, shown as 1,490; the bearing works out to 40.96, shown 41.
        f.lblActiveStation.Text = "OH2B"
        ' The distance is rounded to tens of kilometres before it is shown.
        Assert.Equal("1,490 km", f.lblQRB.Text)
        Assert.Equal("41 °", f.lblDirection.Text)
    End Sub

    <Fact>
    Public Sub MilesBoxConvertsDistance()
        Dim f = StartMain("dl1abc", "JO31", "0")
        f.lblQRB.Text = "1,230 km"
        ' 1230 * 0.622 = 765.06, shown 770 mi; back, 770 / 0.622 = 1237.9, shown 1,240 km.
        Raise(f.rbMI, "OnClick", EventArgs.Empty)
        Assert.Equal("770 mi", f.lblQRB.Text)
        ' The second click converts the shown 770 mi, not the original 1,230 km, which is why the
        ' round trip ends on 1,240.
        Raise(f.rbMI, "OnClick", EventArgs.Empty)
        Assert.Equal("1,240 km", f.lblQRB.Text)
    End Sub

    <Fact>
    Public Sub StopKeepsSlotButClockRuns()
        ' A culture with a 12-hour clock still gets a 24-hour UTC.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        ' Offset "2" means UTC is taken as local time less two hours, as before and after below
        ' compute.
        Dim f = StartMain("dl1abc", "JO31", "2")
        f.cbStop.Checked = True
        ' "x" is a marker: with cbStop checked the tick must leave the slot label as it is.
        f.lblRaster.Text = "x"
        ' Reading the time both before and after the tick still matches if a second boundary falls
        ' during it.
        Dim before = Date.Now.AddHours(-2).ToString("HH:mm:ss")
        Raise(f, "Timer1_Tick", f.Timer1, EventArgs.Empty)
        Dim after = Date.Now.AddHours(-2).ToString("HH:mm:ss")
        Assert.Contains(f.lblUTC.Text, {before, after})
        Assert.Equal("x", f.lblRaster.Text)
    End Sub

    ''' <summary>
    ''' The licence line gets "in" and the locator, and distance and bearing show, only when both
    ''' call and locator are given; an empty call falls back to the user name.
    ''' </summary>
    <Theory>
    <InlineData("dl1abc", "JO31", "dl1abc  in  JO31", True)>
    <InlineData("dl1abc", "", "dl1abc", False)>
    <InlineData("", "JO31", "{0}  in  JO31", False)>
    <InlineData("", "", "{0}", False)>
    Public Sub SettingsOkWritesIniAndLicenceLine(sCall As String, sLocator As String, licensed As String, qrb As Boolean)
        Dim f = StartMain("old", "AA00", "0")
        f.PropertiesToolStripMenuItem.PerformClick()
        ' StartMain cleared the default frmSettings, so this is the instance the menu item just
        ' opened.
        Dim s = Forms.frmSettings
        s.txtCall.Text = sCall
        s.txtLocator.Text = sLocator
        s.txtOffset.Text = "1"
        s.btOK.PerformClick()
        Assert.Equal({sCall, sLocator, "1"}, File.ReadAllLines(IniFile))
        Assert.False(s.Visible)
        Assert.True(f.Visible)
        Assert.Equal(String.Format(licensed, Environment.UserName), f.lblLicensed.Text)
        Assert.Equal(qrb, f.lblQRB.Visible)
        Assert.Equal(qrb, f.lblDirection.Visible)
    End Sub

    <Fact>
    Public Sub SettingsReportBadOffsetAndUnwritableIni()
        Dim f = StartMain("old", "AA00", "0")
        f.PropertiesToolStripMenuItem.PerformClick()
        Dim s = Forms.frmSettings
        s.txtCall.Text = "new"
        s.txtOffset.Text = "one"
        ' A message box is shown for the non-numeric offset; the ini, the sCall global and the
        ' open settings form all stay unchanged.
        Assert.NotNull(Answered(Sub() s.btOK.PerformClick()))
        Assert.Equal({"old", "AA00", "0"}, File.ReadAllLines(IniFile))
        Assert.Equal("old", sCall)
        Assert.True(s.Visible)
        ' A beacon.ini that cannot be written: the settings still take effect.
        File.Delete(IniFile)
        ' A directory at the ini's path makes the write fail.
        Directory.CreateDirectory(IniFile)
        Try
            s.txtOffset.Text = "1"
            Assert.NotNull(Answered(Sub() s.btOK.PerformClick()))
            Assert.False(s.Visible)
            Assert.True(f.Visible)
            Assert.Equal("new  in  AA00", f.lblLicensed.Text)
        Finally
            ' Dispose's File.Delete cannot remove a directory, so this one must go here.
            Directory.Delete(IniFile)
        End Try
    End Sub

    ''' <summary>
    ''' The key is upper-cased or refused by turning it into a null char, depending on the character
    ''' and its position in the locator.
    ''' </summary>
    <Theory>
    <InlineData("", "j"c, "J")>
    <InlineData("", "!"c, vbNullChar)>
    <InlineData("", "S"c, vbNullChar)>
    <InlineData("JO", "a"c, vbNullChar)>
    <InlineData("JO31", "9"c, vbNullChar)>
    Public Sub LocatorKeyFilter(text As String, key As Char, expected As String)
        ' A new form, not the default instance, is enough to test only the key handler.
        Dim s As New frmSettings()
        s.txtLocator.Text = text
        Dim e As New KeyPressEventArgs(key)
        Raise(s.txtLocator, "OnKeyPress", e)
        Assert.Equal(expected, CStr(e.KeyChar))
    End Sub

    <Fact>
    Public Sub StartReadsIni()
        Dim f = StartMain("dl1abc", "JO31NK", "1")
        Assert.Equal("dl1abc  in  JO31NK", f.lblLicensed.Text)
        Assert.True(f.lblQRB.Visible)
        ' dOffset holds the third ini line as a number.
        Assert.Equal(1, dOffset)
    End Sub

    <Fact>
    Public Sub StartWithoutUsableIniOpensSettings()
        StartMain()
        Assert.True(Forms.frmSettings.Visible)
        ' An offset that is not a number opens the settings too, with the call already read filled
        ' in.
        StartMain("dl1abc", "JO31", "one")
        Assert.True(Forms.frmSettings.Visible)
        Assert.Equal("dl1abc", Forms.frmSettings.txtCall.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndCopyright()
        Dim f = StartMain("dl1abc", "JO31", "0")
        f.AboutToolStripMenuItem.PerformClick()
        Dim a = Forms.frmAbout
        Assert.True(a.Visible)
        ' The About form copies the main form's title and the text of its Label2.
        Assert.Equal(f.Text, a.Label1.Text)
        Assert.Equal(f.Label2.Text, a.Label2.Text)
    End Sub

End Class
