' Works out, from a UTC clock, which of eighteen stations is active in each ten-second slot of a
' repeating three-minute cycle on five frequencies, and shows the stations' location, the next
' station, and the distance and bearing from the user's own locator. Load reads the call sign,
' locator and hour offset from beacon.ini into the shared fields sCall, sLocator and dOffset. Each
' Timer1_Tick writes the corrected time into lblUTC and then calls modBeacon, which parses that
' text into a slot key. It writes the key to lblRaster and runs one of eighteen slot methods. For
' a single frequency, a slot method sets lblActiveStation, and its TextChanged handler fills the
' station details. In "All" mode, lblRaster_TextChanged instead shows five stations, each in its
' band colour.
Imports System.IO

Public Class frmMain

    ''' <summary>
    ''' Ends every running process named IARUbeacon when this window closes, so any process of that
    ''' name still running stops with it.
    ''' </summary>
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim TaskList() As Process
        Dim Task As Process

        TaskList = Process.GetProcessesByName("IARUbeacon")
        For Each Task In TaskList
            Task.Kill()
        Next
    End Sub


    ''' <summary>
    ''' Fills the shared fields sCall, sLocator and dOffset from beacon.ini and sets which header
    ''' and distance labels show. Timer1_Tick and lblActiveStation_TextChanged later read these
    ''' fields, so a failed read leaves them at whatever they held before.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo MyError

        ' Pfad is a shared field, and the settings file is looked up next to the path it holds.
        Pfad = App_Path()

        Dim strFile As String
        ' Mid from position 7 for Len - 6 characters keeps everything from the seventh character
        ' to the end, dropping the first six characters of Pfad & "\beacon.ini". The file opens
        ' only if what remains is a usable path.
        strFile = Mid(Pfad & "\beacon.ini", 7, Len(Pfad & "\beacon.ini") - 6)

        ' The file is line-based, in a fixed order: call sign, locator, then the UTC offset in
        ' hours. ReadLine past the end returns Nothing, and VB compares Nothing equal to "", so a
        ' short file gives an empty call or locator rather than an error on those lines.
        Using sr As New StreamReader(strFile)
            sCall = sr.ReadLine
            sLocator = sr.ReadLine
            ' A third line that is not a number under the current culture raises error 13, which
            ' jumps to MyError and opens the settings form.
            dOffset = CDbl(sr.ReadLine)
            sr.Close()
        End Using

        ' Eintrag vorhanden?
        If sCall = "" And sLocator = "" Then
            ' The four If blocks below test every combination of empty and filled call and
            ' locator, so exactly one of them runs. Each sets lblLicensed and the visibility of
            ' the distance and direction labels.
            lblLicensed.Visible = True
            lblLicensed.Text = BenutzerName()

            Label18.Visible = True
            ' With an empty locator there is no own position to measure from, so distance and
            ' direction stay hidden in this case and the next.
            Label5.Visible = False
            Label11.Visible = False
            lblQRB.Visible = False
            lblDirection.Visible = False
        End If

        If sCall <> "" And sLocator = "" Then
            lblLicensed.Visible = True
            lblLicensed.Text = sCall

            Label18.Visible = True
            Label5.Visible = False
            Label11.Visible = False
            lblQRB.Visible = False
            lblDirection.Visible = False
        End If

        If sCall = "" And sLocator <> "" Then
            lblLicensed.Visible = True
            ' With no call sign, the text from BenutzerName() is shown in its place, followed by
            ' the locator.
            lblLicensed.Text = BenutzerName() & "  in  " & sLocator

            Label18.Visible = True
            ' Even with a locator, distance and direction stay hidden here; only the block where
            ' both call and locator are set shows them.
            Label5.Visible = False
            Label11.Visible = False
            lblQRB.Visible = False
            lblDirection.Visible = False
        End If

        If sLocator <> "" And sCall <> "" Then
            lblLicensed.Visible = True
            ' Both values are present, so this is the only case that shows lblQRB and lblDirection
            ' from the start.
            lblLicensed.Text = sCall & "  in  " & sLocator

            Label18.Visible = True
            Label5.Visible = True
            Label11.Visible = True
            lblQRB.Visible = True

            Label5.Visible = True
            Label11.Visible = True
            lblQRB.Visible = True
            lblDirection.Visible = True
        End If
        ' Leaves before the MyError label, so a successful load never runs the error handler.
        Exit Sub
MyError:
        ' Error 53 is VB's "file not found" and 13 an offset that is no number. With no usable
        ' beacon.ini, the main window is minimized and the settings form opens for the call sign.
        ' Any other error ends Load silently and leaves the labels as the designer set them.
        If Err.Number = 53 Or Err.Number = 13 Then
            WindowState = FormWindowState.Minimized
            frmSettings.Show()
            frmSettings.txtCall.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Turns the time in lblUTC into a slot key "minute-in-cycle:tens-of-seconds" and runs the
    ''' matching slot method. The cycle is three minutes of six ten-second slots each, so there are
    ''' eighteen keys, one per station.
    ''' </summary>
    Private Sub modBeacon()
        Dim Minute, Sekunde As Integer
        Dim nZehner, nRaster As Integer
        Dim sZehner, sRaster As String
        Dim dtnow As Date

        ' Parses the text Timer1_Tick just wrote in the "HH:mm:ss" pattern, so it relies on that
        ' label being set earlier in the same tick.
        dtnow = CDate(lblUTC.Text)
        Minute = DateAndTime.Minute(dtnow)
        Sekunde = DateAndTime.Second(dtnow)

        ' Minute Mod 3 is 0, 1 or 2, and the integer division Sekunde \ 10 is 0 to 5, so every
        ' second inside a ten-second window maps to the same slot.
        nRaster = Minute Mod 3
        nZehner = Sekunde \ 10
        ' Spezilafall Sekunde == 0 => 0
        If nZehner = 0 Then
            sZehner = "00"
        Else
            ' The Integer 10 * nZehner is converted to text here, giving "10" to "50". Zero needs
            ' the explicit "00" so that the key reads "x:00" and not "x:0".
            sZehner = 10 * nZehner
        End If

        ' Example: a clock of 14:37:45 gives 37 Mod 3 = 1 and 45 \ 10 = 4, so the key is "1:40"
        ' and m1_40 runs.
        sRaster = nRaster & ":" & sZehner
        ' Assigning the key raises lblRaster_TextChanged when the key differs from the last one,
        ' which drives the five-station picture in "All" mode.
        lblRaster.Text = sRaster

        ' With three minute values and six second values, the eighteen cases cover every key
        ' modBeacon can build, so no Case Else is reached.
        Select Case sRaster
            Case "0:00"
                m0_0()
            Case "0:10"
                m0_10()
            Case "0:20"
                m0_20()
            Case "0:30"
                m0_30()
            Case "0:40"
                m0_40()
            Case "0:50"
                m0_50()
            Case "1:00"
                m1_0()
            Case "1:10"
                m1_10()
            Case "1:20"
                m1_20()
            Case "1:30"
                m1_30()
            Case "1:40"
                m1_40()
            Case "1:50"
                m1_50()
            Case "2:00"
                m2_0()
            Case "2:10"
                m2_10()
            Case "2:20"
                m2_20()
            Case "2:30"
                m2_30()
            Case "2:40"
                m2_40()
            Case "2:50"
                m2_50()
        End Select
    End Sub
    ''' <summary>
    ''' Hides all eighteen station labels. Each slot branch calls it first, so at most one station
    ''' label (single band) or five (All) are visible afterwards.
    ''' </summary>
    Private Sub mShape()
        lbl4U1UN.Visible = False
        lblVE8AT.Visible = False
        lblW6WX.Visible = False
        lblKH6WO.Visible = False
        lblZL6B.Visible = False
        lblVK6RBP.Visible = False
        lblJA2IGY.Visible = False
        lblRR9O.Visible = False
        lblVR2B.Visible = False
        lbl4S7B.Visible = False
        lblZS6DN.Visible = False
        lbl5Z4B.Visible = False
        lbl4X6TU.Visible = False
        lblOH2B.Visible = False
        lblCS3B.Visible = False
        lblLU4AA.Visible = False
        lblOA4B.Visible = False
        lblYV5B.Visible = False
    End Sub
    ''' <summary>
    ''' Slot methods share one scheme: on 14,100 kHz the station for slot n is the nth in the cycle.
    ''' Each higher band shows the station the next lower band had one slot earlier. Any cbFrequency
    ''' text other than the five listed bands, such as "All", matches no case and changes nothing.
    ''' </summary>
    Private Sub m0_0()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            ' Example of the one-slot lag: in slot 0:00, 14,100 kHz has 4U1UN, while 18,110 kHz
            ' still has YV5B, the last station of the previous cycle on 14,100. The bands above go
            ' back one more slot each: OA4B, LU4AA, then CS3B.
            Case "14,100 kHz" ' Rot
                mShape()
                lbl4U1UN.Visible = True
                ' Setting lblActiveStation.Text raises lblActiveStation_TextChanged when the text
                ' differs from the last one, and that handler fills in the location, locator, next
                ' station, distance and direction.
                lblActiveStation.Text = "4U1UN"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblYV5B.Visible = True
                lblActiveStation.Text = "YV5B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblOA4B.Visible = True
                lblActiveStation.Text = "OA4B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblLU4AA.Visible = True
                lblActiveStation.Text = "LU4AA"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblCS3B.Visible = True
                lblActiveStation.Text = "CS3B"
        End Select
    End Sub
    Private Sub m0_10()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblVE8AT.Visible = True
                lblActiveStation.Text = "VE8AT"
            Case "18,110 kHz" ' Gelb
                mShape()
                lbl4U1UN.Visible = True
                lblActiveStation.Text = "4U1UN"
            Case "21,150 kHz" ' Grün
                mShape()
                lblYV5B.Visible = True
                lblActiveStation.Text = "YV5B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblOA4B.Visible = True
                lblActiveStation.Text = "OA4B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblLU4AA.Visible = True
                lblActiveStation.Text = "LU4AA"
        End Select
    End Sub
    Private Sub m0_20()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblW6WX.Visible = True
                lblActiveStation.Text = "W6WX"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblVE8AT.Visible = True
                lblActiveStation.Text = "VE8AT"
            Case "21,150 kHz" ' Grün
                mShape()
                lbl4U1UN.Visible = True
                lblActiveStation.Text = "4U1UN"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblYV5B.Visible = True
                lblActiveStation.Text = "YV5B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblOA4B.Visible = True
                lblActiveStation.Text = "OA4B"
        End Select
    End Sub
    Private Sub m0_30()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblKH6WO.Visible = True
                lblActiveStation.Text = "KH6WO"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblW6WX.Visible = True
                lblActiveStation.Text = "W6WX"
            Case "21,150 kHz" ' Grün
                mShape()
                lblVE8AT.Visible = True
                lblActiveStation.Text = "VE8AT"
            Case "24,930 kHz" ' Zyan
                mShape()
                lbl4U1UN.Visible = True
                lblActiveStation.Text = "4U1UN"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblYV5B.Visible = True
                lblActiveStation.Text = "YV5B"
        End Select
    End Sub
    Private Sub m0_40()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblZL6B.Visible = True
                lblActiveStation.Text = "ZL6B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblKH6WO.Visible = True
                lblActiveStation.Text = "KH6WO"
            Case "21,150 kHz" ' Grün
                mShape()
                lblW6WX.Visible = True
                lblActiveStation.Text = "W6WX"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblVE8AT.Visible = True
                lblActiveStation.Text = "VE8AT"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lbl4U1UN.Visible = True
                lblActiveStation.Text = "4U1UN"
        End Select
    End Sub
    Private Sub m0_50()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblVK6RBP.Visible = True
                lblActiveStation.Text = "VK6RBP"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblZL6B.Visible = True
                lblActiveStation.Text = "ZL6B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblKH6WO.Visible = True
                lblActiveStation.Text = "KH6WO"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblW6WX.Visible = True
                lblActiveStation.Text = "W6WX"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblVE8AT.Visible = True
                lblActiveStation.Text = "VE8AT"
        End Select
    End Sub
    ''' <summary>
    ''' Second minute of the cycle; the same one-slot lag per band continues from m0_50, so each
    ''' band's station here is the one the next lower band had in m0_50.
    ''' </summary>
    Private Sub m1_0()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblJA2IGY.Visible = True
                lblActiveStation.Text = "JA2IGY"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblVK6RBP.Visible = True
                lblActiveStation.Text = "VK6RBP"
            Case "21,150 kHz" ' Grün
                mShape()
                lblZL6B.Visible = True
                lblActiveStation.Text = "ZL6B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblKH6WO.Visible = True
                lblActiveStation.Text = "KH6WO"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblW6WX.Visible = True
                lblActiveStation.Text = "W6WX"
        End Select
    End Sub
    Private Sub m1_10()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblRR9O.Visible = True
                lblActiveStation.Text = "RR9O"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblJA2IGY.Visible = True
                lblActiveStation.Text = "JA2IGY"
            Case "21,150 kHz" ' Grün
                mShape()
                lblVK6RBP.Visible = True
                lblActiveStation.Text = "VK6RBP"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblZL6B.Visible = True
                lblActiveStation.Text = "ZL6B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblKH6WO.Visible = True
                lblActiveStation.Text = "KH6WO"
        End Select
    End Sub
    Private Sub m1_20()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblVR2B.Visible = True
                lblActiveStation.Text = "VR2B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblRR9O.Visible = True
                lblActiveStation.Text = "RR9O"
            Case "21,150 kHz" ' Grün
                mShape()
                lblJA2IGY.Visible = True
                lblActiveStation.Text = "JA2IGY"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblVK6RBP.Visible = True
                lblActiveStation.Text = "VK6RBP"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblZL6B.Visible = True
                lblActiveStation.Text = "ZL6B"
        End Select
    End Sub
    Private Sub m1_30()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lbl4S7B.Visible = True
                lblActiveStation.Text = "4S7B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblVR2B.Visible = True
                lblActiveStation.Text = "VR2B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblRR9O.Visible = True
                lblActiveStation.Text = "RR9O"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblJA2IGY.Visible = True
                lblActiveStation.Text = "JA2IGY"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblVK6RBP.Visible = True
                lblActiveStation.Text = "VK6RBP"
        End Select
    End Sub
    Private Sub m1_40()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblZS6DN.Visible = True
                lblActiveStation.Text = "ZS6DN"
            Case "18,110 kHz" ' Gelb
                mShape()
                lbl4S7B.Visible = True
                lblActiveStation.Text = "4S7B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblVR2B.Visible = True
                lblActiveStation.Text = "VR2B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblRR9O.Visible = True
                lblActiveStation.Text = "RR9O"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblJA2IGY.Visible = True
                lblActiveStation.Text = "JA2IGY"
        End Select
    End Sub
    Private Sub m1_50()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lbl5Z4B.Visible = True
                lblActiveStation.Text = "5Z4B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblZS6DN.Visible = True
                lblActiveStation.Text = "ZS6DN"
            Case "21,150 kHz" ' Grün
                mShape()
                lbl4S7B.Visible = True
                lblActiveStation.Text = "4S7B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblVR2B.Visible = True
                lblActiveStation.Text = "VR2B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblRR9O.Visible = True
                lblActiveStation.Text = "RR9O"
        End Select
    End Sub
    ''' <summary>
    ''' Third minute of the cycle, continuing the same rotation from m1_50.
    ''' </summary>
    Private Sub m2_0()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lbl4X6TU.Visible = True
                lblActiveStation.Text = "4X6TU"
            Case "18,110 kHz" ' Gelb
                mShape()
                lbl5Z4B.Visible = True
                lblActiveStation.Text = "5Z4B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblZS6DN.Visible = True
                lblActiveStation.Text = "ZS6DN"
            Case "24,930 kHz" ' Zyan
                mShape()
                lbl4S7B.Visible = True
                lblActiveStation.Text = "4S7B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblVR2B.Visible = True
                lblActiveStation.Text = "VR2B"
        End Select
    End Sub
    Private Sub m2_10()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblOH2B.Visible = True
                lblActiveStation.Text = "OH2B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lbl4X6TU.Visible = True
                lblActiveStation.Text = "4X6TU"
            Case "21,150 kHz" ' Grün
                mShape()
                lbl5Z4B.Visible = True
                lblActiveStation.Text = "5Z4B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblZS6DN.Visible = True
                lblActiveStation.Text = "ZS6DN"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lbl4S7B.Visible = True
                lblActiveStation.Text = "4S7B"
        End Select
    End Sub
    Private Sub m2_20()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblCS3B.Visible = True
                lblActiveStation.Text = "CS3B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblOH2B.Visible = True
                lblActiveStation.Text = "OH2B"
            Case "21,150 kHz" ' Grün
                mShape()
                lbl4X6TU.Visible = True
                lblActiveStation.Text = "4X6TU"
            Case "24,930 kHz" ' Zyan
                mShape()
                lbl5Z4B.Visible = True
                lblActiveStation.Text = "5Z4B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblZS6DN.Visible = True
                lblActiveStation.Text = "ZS6DN"
        End Select
    End Sub
    Private Sub m2_30()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblLU4AA.Visible = True
                lblActiveStation.Text = "LU4AA"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblCS3B.Visible = True
                lblActiveStation.Text = "CS3B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblOH2B.Visible = True
                lblActiveStation.Text = "OH2B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lbl4X6TU.Visible = True
                lblActiveStation.Text = "4X6TU"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lbl5Z4B.Visible = True
                lblActiveStation.Text = "5Z4B"
        End Select
    End Sub
    Private Sub m2_40()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblOA4B.Visible = True
                lblActiveStation.Text = "OA4B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblLU4AA.Visible = True
                lblActiveStation.Text = "LU4AA"
            Case "21,150 kHz" ' Grün
                mShape()
                lblCS3B.Visible = True
                lblActiveStation.Text = "CS3B"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblOH2B.Visible = True
                lblActiveStation.Text = "OH2B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lbl4X6TU.Visible = True
                lblActiveStation.Text = "4X6TU"
        End Select
    End Sub
    ''' <summary>
    ''' Last slot of the cycle; on the next slot the key wraps to "0:00". There, YV5B moves from
    ''' 14,100 kHz up to 18,110 kHz and 4U1UN starts again on 14,100 kHz.
    ''' </summary>
    Private Sub m2_50()
        Dim Frequency As String
        Frequency = cbFrequency.Text
        Select Case Frequency
            Case "14,100 kHz" ' Rot
                mShape()
                lblYV5B.Visible = True
                lblActiveStation.Text = "YV5B"
            Case "18,110 kHz" ' Gelb
                mShape()
                lblOA4B.Visible = True
                lblActiveStation.Text = "OA4B"
            Case "21,150 kHz" ' Grün
                mShape()
                lblLU4AA.Visible = True
                lblActiveStation.Text = "LU4AA"
            Case "24,930 kHz" ' Zyan
                mShape()
                lblCS3B.Visible = True
                lblActiveStation.Text = "CS3B"
            Case "28,200 kHz" ' Fuschsie
                mShape()
                lblOH2B.Visible = True
                lblActiveStation.Text = "OH2B"
        End Select
    End Sub
    ''' <summary>
    ''' Looks up the location, locator and next station for the call in lblActiveStation. It then
    ''' computes distance and direction from the own locator sLocator to that station's locator. It
    ''' runs only when the station text changes, so distance and direction are recalculated once per
    ''' station change and not on every tick.
    ''' </summary>
    Private Sub lblActiveStation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblActiveStation.TextChanged
        Dim Laenge1, Breite1, Breite2, Laenge2 As Double
        Dim sBeacon As String
        sBeacon = lblActiveStation.Text
        Select Case sBeacon
            ' The lblNext chain visits the eighteen calls in the same order as the 14,100 kHz
            ' rotation, and YV5B's next station wraps back to 4U1UN. A call that is not listed
            ' keeps the previous location labels, but the distance is still recomputed from
            ' lblLocator.
            Case "4U1UN"
                lblQTH.Text = "New York City, UN"
                lblLocator.Text = "FN30AS"
                lblNext.Text = "VE8AT"
            Case "VE8AT"
                lblQTH.Text = "Eureka, Canada"
                lblLocator.Text = "EQ79AX"
                lblNext.Text = "W6WX"
            Case "W6WX"
                lblQTH.Text = "Mt. Umunhum, USA"
                lblLocator.Text = "CM97BD"
                lblNext.Text = "KH6WO"
            Case "KH6WO"
                lblQTH.Text = "Laie, Hawaii"
                lblLocator.Text = "BL11AP"
                lblNext.Text = "ZL6B"
            Case "ZL6B"
                lblQTH.Text = "Masterton, New Zealand"
                lblLocator.Text = "RE78TW"
                lblNext.Text = "VK6RBP"
            Case "VK6RBP"
                lblQTH.Text = "Rolystone, Australia"
                lblLocator.Text = "OF87AV"
                lblNext.Text = "JA2IGY"
            Case "JA2IGY"
                lblQTH.Text = "Mt. Asama, Japan"
                lblLocator.Text = "PM84JK"
                lblNext.Text = "RR9O"
            Case "RR9O"
                lblQTH.Text = "Novosibirsk, Russia"
                lblLocator.Text = "NO14KX"
                lblNext.Text = "VR2B"
            Case "VR2B"
                lblQTH.Text = "Hong Kong, Hong Kong"
                lblLocator.Text = "OL72BG"
                lblNext.Text = "4S7B"
            Case "4S7B"
                lblQTH.Text = "Colombo, Sri Lanka"
                lblLocator.Text = "NJ06CC"
                lblNext.Text = "ZS6DN"
            Case "ZS6DN"
                lblQTH.Text = "Pretoria, South Africa"
                lblLocator.Text = "KG44DC"
                lblNext.Text = "5Z4B"
            Case "5Z4B"
                lblQTH.Text = "Kariobangi, Kenia"
                lblLocator.Text = "KI88KS"
                lblNext.Text = "4X6TU"
            Case "4X6TU"
                lblQTH.Text = "Tel Aviv, Israel"
                lblLocator.Text = "KM72JB"
                lblNext.Text = "OH2B"
            Case "OH2B"
                lblQTH.Text = "Lohja, Finland"
                lblLocator.Text = "KP20"
                lblNext.Text = "CS3B"
            Case "CS3B"
                lblQTH.Text = "Santo da Serra, Madeira"
                lblLocator.Text = "IM12OR"
                lblNext.Text = "LU4AA"
            Case "LU4AA"
                lblQTH.Text = "Buenos Aires, Argentina"
                lblLocator.Text = "GF05TJ"
                lblNext.Text = "OA4B"
            Case "OA4B"
                lblQTH.Text = "Lima, Peru"
                lblLocator.Text = "FH17MW"
                lblNext.Text = "YV5B"
            Case "YV5B"
                lblQTH.Text = "Caracas, Venezuela"
                lblLocator.Text = "FK06NJ"
                lblNext.Text = "4U1UN"
        End Select

        ' The first pair of coordinates comes from the user's own locator and the second from the
        ' station's locator just written to lblLocator. That is why lblLocator has to be set
        ' before these lines run.
        Laenge1 = Loc2Laenge(sLocator)
        Breite1 = Loc2Breite(sLocator)
        Laenge2 = Loc2Laenge(lblLocator.Text)
        Breite2 = Loc2Breite(lblLocator.Text)
        If rbMI.Checked = True Then
            ' EntfernungB times RE gives the distance, and 0.622 converts it to miles. CInt(x /
            ' 10) * 10 rounds to the nearest ten, with CInt using banker's rounding. Example:
            ' 1234.6 gives 123.46, then 123, then 1,230. "#,##0" adds the current culture's group
            ' separator, which rbMI_Click later has to parse back.
            lblQRB.Text = Format((CInt((EntfernungB(Laenge1, Breite1, Laenge2, Breite2) * RE * 0.622) / 10) * 10), "#,##0") + " mi"
        Else
            lblQRB.Text = Format((CInt((EntfernungB(Laenge1, Breite1, Laenge2, Breite2) * RE) / 10) * 10), "#,##0") + " km"
        End If
        ' The bearing is rounded to whole degrees by CInt, and " °" is appended, so the label
        ' holds text rather than a number.
        lblDirection.Text = CInt(RichtungHin(Laenge1, Breite1, Laenge2, Breite2)) & " °"
    End Sub

    ''' <summary>
    ''' Opens the settings form, the same form Load shows when beacon.ini is missing or unreadable.
    ''' </summary>
    Private Sub PropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PropertiesToolStripMenuItem.Click
        frmSettings.Show()
    End Sub


    ''' <summary>
    ''' Updates the clock on every tick and, unless cbStop is checked, the station display. The UTC
    ''' text must be written before modBeacon runs, because modBeacon parses it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim dUTC As Double
        Dim sUTC As String

        sUTC = "HH:mm:ss"
        ' ToOADate counts in days, so dividing the hour offset by 24 converts it to a fraction of
        ' a day. Example: a local time of 14:00:00 with dOffset = 2 gives 12:00:00.
        dUTC = Now.ToOADate
        dUTC = dUTC - dOffset / 24
        ' The time is written with the "HH:mm:ss" pattern in sUTC, in the invariant culture, so it
        ' is a 24-hour time under every culture, as the CDate in modBeacon needs.
        sUTC = System.DateTime.FromOADate(dUTC).ToString(sUTC, Globalization.CultureInfo.InvariantCulture)
        ' Keeps the last eight characters. The "HH:mm:ss" text is already exactly eight long, so
        ' this takes the whole string.
        lblUTC.Text = Mid(sUTC, Len(sUTC) - 7, 8)

        ' With cbStop checked, the clock still advances but slot selection and label visibility
        ' stay frozen at the last state.
        If cbStop.Checked = True Then
            Exit Sub
        End If
        'Eine Frequenz, sonst alle
        If cbFrequency.Text <> "All" Then

            ' In single-band mode, the slot method runs first and the station detail labels are
            ' then made visible. The previous slot's lblActiveStation text is therefore replaced
            ' before it shows.
            Call modBeacon()
            lblA1.Visible = False
            lblA2.Visible = False
            lblA3.Visible = False
            lblA4.Visible = False
            lblA5.Visible = False

            ' Distance, direction and the unit switch rbMI are shown only when an own locator
            ' exists, because the distance needs a start point.
            If sLocator <> "" Then
                Label5.Visible = True
                lblQRB.Visible = True
                rbMI.Visible = True
                Label11.Visible = True
                lblDirection.Visible = True
            Else
                Label5.Visible = False
                lblQRB.Visible = False
                rbMI.Visible = False
                Label11.Visible = False
                lblDirection.Visible = False
            End If

            Label8.Visible = True
            Label10.Visible = True
            Label12.Visible = True
            Label14.Visible = True
            lblActiveStation.Visible = True
            lblQTH.Visible = True
            lblLocator.Visible = True
            lblNext.Visible = True
        Else
            ' In "All" mode, the five column labels lblA1 to lblA5 replace the single-station
            ' details, and the distance and direction labels are hidden.
            lblA1.Visible = True
            lblA2.Visible = True
            lblA3.Visible = True
            lblA4.Visible = True
            lblA5.Visible = True

            Label5.Visible = False
            lblQRB.Visible = False
            rbMI.Visible = False
            Label11.Visible = False
            lblDirection.Visible = False

            Label8.Visible = False
            Label10.Visible = False
            Label12.Visible = False
            Label14.Visible = False
            lblActiveStation.Visible = False
            lblQTH.Visible = False
            lblLocator.Visible = False
            lblNext.Visible = False

            ' modBeacon is still needed here: its slot methods do nothing for "All", but it
            ' updates lblRaster, whose TextChanged handler draws the five stations.
            Call modBeacon()
        End If
    End Sub

    ''' <summary>
    ''' Colours cbFrequency and every station label for the chosen band. It uses the same colours
    ''' that lblRaster_TextChanged gives each band in "All" mode.
    ''' </summary>
    Private Sub cbFrequency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFrequency.SelectedIndexChanged
        Dim Frequency As String
        Frequency = cbFrequency.Text

        Select Case Frequency
            Case "14,100 kHz"
                ' Recolouring every station label matters when leaving "All" mode, because
                ' lblRaster_TextChanged left individual labels in other band colours.
                FarbenWechsel(Color.Red)
            Case "18,110 kHz"
                FarbenWechsel(Color.Yellow)
            Case "21,150 kHz"
                FarbenWechsel(Color.Lime)
            Case "24,930 kHz"
                FarbenWechsel(Color.Cyan)
            Case "28,200 kHz"
                FarbenWechsel(Color.Fuchsia)
            Case "All"
                ' Silver is only the base colour; the five active labels get their band colours at
                ' the next change of lblRaster, that is, at the start of a slot.
                FarbenWechsel(Color.Silver)
        End Select
        rbMI.Focus()
    End Sub

    ''' <summary>
    ''' Draws the "All" view: it hides every station label, then shows the five stations active in
    ''' this slot, each in its band colour. Because it reacts only to a change of lblRaster, the
    ''' picture is redrawn once per slot and not on every tick.
    ''' </summary>
    Private Sub lblRaster_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRaster.TextChanged
        If cbFrequency.Text <> "All" Then
            Exit Sub
        End If

        Dim sRaster As String
        sRaster = lblRaster.Text
        ' Hiding first removes the previous slot's stations. Without this, labels that moved out
        ' of every band would stay visible.
        Call mShape()
        Select Case sRaster
            Case "0:00"
                ' Column rule matching the slot methods: red is 14,100 kHz, yellow 18,110, lime
                ' 21,150, cyan 24,930 and fuchsia 28,200. Each colour shows the station its band
                ' has in that slot, as in m0_0.
                lbl4U1UN.BackColor = Color.Red
                lbl4U1UN.Visible = True
                lblYV5B.BackColor = Color.Yellow
                lblYV5B.Visible = True
                lblOA4B.BackColor = Color.Lime
                lblOA4B.Visible = True
                lblLU4AA.BackColor = Color.Cyan
                lblLU4AA.Visible = True
                lblCS3B.BackColor = Color.Fuchsia
                lblCS3B.Visible = True
            Case "0:10"
                lblVE8AT.BackColor = Color.Red
                lblVE8AT.Visible = True
                lbl4U1UN.BackColor = Color.Yellow
                lbl4U1UN.Visible = True
                lblYV5B.BackColor = Color.Lime
                lblYV5B.Visible = True
                lblOA4B.BackColor = Color.Cyan
                lblOA4B.Visible = True
                lblLU4AA.BackColor = Color.Fuchsia
                lblLU4AA.Visible = True
            Case "0:20"
                lblW6WX.BackColor = Color.Red
                lblW6WX.Visible = True
                lblVE8AT.BackColor = Color.Yellow
                lblVE8AT.Visible = True
                lbl4U1UN.BackColor = Color.Lime
                lbl4U1UN.Visible = True
                lblYV5B.BackColor = Color.Cyan
                lblYV5B.Visible = True
                lblOA4B.BackColor = Color.Fuchsia
                lblOA4B.Visible = True
            Case "0:30"
                lblKH6WO.BackColor = Color.Red
                lblKH6WO.Visible = True
                lblW6WX.BackColor = Color.Yellow
                lblW6WX.Visible = True
                lblVE8AT.BackColor = Color.Lime
                lblVE8AT.Visible = True
                lbl4U1UN.BackColor = Color.Cyan
                lbl4U1UN.Visible = True
                lblYV5B.BackColor = Color.Fuchsia
                lblYV5B.Visible = True
            Case "0:40"
                lblZL6B.BackColor = Color.Red
                lblZL6B.Visible = True
                lblKH6WO.BackColor = Color.Yellow
                lblKH6WO.Visible = True
                lblW6WX.BackColor = Color.Lime
                lblW6WX.Visible = True
                lblVE8AT.BackColor = Color.Cyan
                lblVE8AT.Visible = True
                lbl4U1UN.BackColor = Color.Fuchsia
                lbl4U1UN.Visible = True
            Case "0:50"
                lblVK6RBP.BackColor = Color.Red
                lblVK6RBP.Visible = True
                lblZL6B.BackColor = Color.Yellow
                lblZL6B.Visible = True
                lblKH6WO.BackColor = Color.Lime
                lblKH6WO.Visible = True
                lblW6WX.BackColor = Color.Cyan
                lblW6WX.Visible = True
                lblVE8AT.BackColor = Color.Fuchsia
                lblVE8AT.Visible = True
            Case "1:00"
                lblJA2IGY.BackColor = Color.Red
                lblJA2IGY.Visible = True
                lblVK6RBP.BackColor = Color.Yellow
                lblVK6RBP.Visible = True
                lblZL6B.BackColor = Color.Lime
                lblZL6B.Visible = True
                lblKH6WO.BackColor = Color.Cyan
                lblKH6WO.Visible = True
                lblW6WX.BackColor = Color.Fuchsia
                lblW6WX.Visible = True
            Case "1:10"
                lblRR9O.BackColor = Color.Red
                lblRR9O.Visible = True
                lblJA2IGY.BackColor = Color.Yellow
                lblJA2IGY.Visible = True
                lblVK6RBP.BackColor = Color.Lime
                lblVK6RBP.Visible = True
                lblZL6B.BackColor = Color.Cyan
                lblZL6B.Visible = True
                lblKH6WO.BackColor = Color.Fuchsia
                lblKH6WO.Visible = True
            Case "1:20"
                lblVR2B.BackColor = Color.Red
                lblVR2B.Visible = True
                lblRR9O.BackColor = Color.Yellow
                lblRR9O.Visible = True
                lblJA2IGY.BackColor = Color.Lime
                lblJA2IGY.Visible = True
                lblVK6RBP.BackColor = Color.Cyan
                lblVK6RBP.Visible = True
                lblZL6B.BackColor = Color.Fuchsia
                lblZL6B.Visible = True
            Case "1:30"
                lbl4S7B.BackColor = Color.Red
                lbl4S7B.Visible = True
                lblVR2B.BackColor = Color.Yellow
                lblVR2B.Visible = True
                lblRR9O.BackColor = Color.Lime
                lblRR9O.Visible = True
                lblJA2IGY.BackColor = Color.Cyan
                lblJA2IGY.Visible = True
                lblVK6RBP.BackColor = Color.Fuchsia
                lblVK6RBP.Visible = True
            Case "1:40"
                lblZS6DN.BackColor = Color.Red
                lblZS6DN.Visible = True
                lbl4S7B.BackColor = Color.Yellow
                lbl4S7B.Visible = True
                lblVR2B.BackColor = Color.Lime
                lblVR2B.Visible = True
                lblRR9O.BackColor = Color.Cyan
                lblRR9O.Visible = True
                lblJA2IGY.BackColor = Color.Fuchsia
                lblJA2IGY.Visible = True
            Case "1:50"
                lbl5Z4B.BackColor = Color.Red
                lbl5Z4B.Visible = True
                lblZS6DN.BackColor = Color.Yellow
                lblZS6DN.Visible = True
                lbl4S7B.BackColor = Color.Lime
                lbl4S7B.Visible = True
                lblVR2B.BackColor = Color.Cyan
                lblVR2B.Visible = True
                lblRR9O.BackColor = Color.Fuchsia
                lblRR9O.Visible = True
            Case "2:00"
                lbl4X6TU.BackColor = Color.Red
                lbl4X6TU.Visible = True
                lbl5Z4B.BackColor = Color.Yellow
                lbl5Z4B.Visible = True
                lblZS6DN.BackColor = Color.Lime
                lblZS6DN.Visible = True
                lbl4S7B.BackColor = Color.Cyan
                lbl4S7B.Visible = True
                lblVR2B.BackColor = Color.Fuchsia
                lblVR2B.Visible = True
            Case "2:10"
                lblOH2B.BackColor = Color.Red
                lblOH2B.Visible = True
                lbl4X6TU.BackColor = Color.Yellow
                lbl4X6TU.Visible = True
                lbl5Z4B.BackColor = Color.Lime
                lbl5Z4B.Visible = True
                lblZS6DN.BackColor = Color.Cyan
                lblZS6DN.Visible = True
                lbl4S7B.BackColor = Color.Fuchsia
                lbl4S7B.Visible = True
            Case "2:20"
                lblCS3B.BackColor = Color.Red
                lblCS3B.Visible = True
                lblOH2B.BackColor = Color.Yellow
                lblOH2B.Visible = True
                lbl4X6TU.BackColor = Color.Lime
                lbl4X6TU.Visible = True
                lbl5Z4B.BackColor = Color.Cyan
                lbl5Z4B.Visible = True
                lblZS6DN.BackColor = Color.Fuchsia
                lblZS6DN.Visible = True
            Case "2:30"
                lblLU4AA.BackColor = Color.Red
                lblLU4AA.Visible = True
                lblCS3B.BackColor = Color.Yellow
                lblCS3B.Visible = True
                lblOH2B.BackColor = Color.Lime
                lblOH2B.Visible = True
                lbl4X6TU.BackColor = Color.Cyan
                lbl4X6TU.Visible = True
                lbl5Z4B.BackColor = Color.Fuchsia
                lbl5Z4B.Visible = True
            Case "2:40"
                lblOA4B.BackColor = Color.Red
                lblOA4B.Visible = True
                lblLU4AA.BackColor = Color.Yellow
                lblLU4AA.Visible = True
                lblCS3B.BackColor = Color.Lime
                lblCS3B.Visible = True
                lblOH2B.BackColor = Color.Cyan
                lblOH2B.Visible = True
                lbl4X6TU.BackColor = Color.Fuchsia
                lbl4X6TU.Visible = True
            ' In the cycle's last slot, YV5B is red, on 14,100 kHz. At "0:00" it becomes yellow
            ' and 4U1UN takes red again.
            Case "2:50"
                lblYV5B.BackColor = Color.Red
                lblYV5B.Visible = True
                lblOA4B.BackColor = Color.Yellow
                lblOA4B.Visible = True
                lblLU4AA.BackColor = Color.Lime
                lblLU4AA.Visible = True
                lblCS3B.BackColor = Color.Cyan
                lblCS3B.Visible = True
                lblOH2B.BackColor = Color.Fuchsia
                lblOH2B.Visible = True
        End Select

    End Sub

    ''' <summary>
    ''' Sets one background colour on cbFrequency and all eighteen station labels. Farbe is typed
    ''' Object, so each assignment to BackColor converts at run time; callers pass a Color.
    ''' </summary>
    Private Sub FarbenWechsel(ByVal Farbe As Object)
        cbFrequency.BackColor = Farbe
        lblCS3B.BackColor = Farbe
        lblJA2IGY.BackColor = Farbe
        lblKH6WO.BackColor = Farbe
        lblLU4AA.BackColor = Farbe
        lblOA4B.BackColor = Farbe
        lblOH2B.BackColor = Farbe
        lblRR9O.BackColor = Farbe
        lblVE8AT.BackColor = Farbe
        lblVK6RBP.BackColor = Farbe
        lblVR2B.BackColor = Farbe
        lblW6WX.BackColor = Farbe
        lblYV5B.BackColor = Farbe
        lblZL6B.BackColor = Farbe
        lblZS6DN.BackColor = Farbe
        lbl4S7B.BackColor = Farbe
        lbl4U1UN.BackColor = Farbe
        lbl4X6TU.BackColor = Farbe
        lbl5Z4B.BackColor = Farbe
    End Sub

    ''' <summary>
    ''' Opens the about form.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Switches lblQRB between kilometres and miles without recomputing the distance. It parses the
    ''' shown text and converts only when the checked state of rbMI and the unit suffix disagree.
    ''' </summary>
    Private Sub rbMI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbMI.Click
        Dim dQRB As Double
        Dim sQRB1 As String
        Dim sQRB2 As String

        sQRB1 = lblQRB.Text
        ' Starting at the third-from-last character, with a length that reaches past the end, Mid
        ' returns the last three characters. Example: "1,230 km" gives " km".
        sQRB2 = Mid(sQRB1, Len(sQRB1) - 2, Len(sQRB1) - 2)
        ' Everything before the three-character suffix is converted to Double under the current
        ' culture, so the group separator written by "#,##0" is read back. Example: "1,230 km"
        ' gives 1230 where the comma is the group separator.
        dQRB = Mid(sQRB1, 1, Len(sQRB1) - 3)

        If rbMI.Checked = True And sQRB2 = " km" Then
            ' The result is rounded to ten again, so a round trip can move the value. Example:
            ' 1230 km times 0.622 is 765.06, which gives 77 and then 770 mi. Back again, 770 /
            ' 0.622 is 1237.94, which gives 124 and then 1,240 km.
            lblQRB.Text = Format((CInt((dQRB * 0.622) / 10) * 10), "#,##0") + " mi"
        ElseIf rbMI.Checked = False And sQRB2 = " mi" Then
            ' Reverse of the branch above: dividing by 0.622 turns miles back into kilometres,
            ' with the same rounding to the nearest ten.
            lblQRB.Text = Format((CInt((dQRB / 0.622) / 10) * 10), "#,##0") + " km"
        Else
            ' do nothing
        End If

    End Sub
End Class
