' Lets the user edit the call sign, locator and offset held in modMain's shared variables, then
' saves them and updates the main window. Loading hides the main form and fills the boxes from
' sCall, sLocator and dOffset. OK copies the boxes back, writes beacon.ini beside the program and
' sets the main form's labels by which values are filled. It then closes this form and shows the
' main form again. A key filter on the locator box admits only characters that fit the current
' position in a locator.
Imports System.IO

Public Class frmSettings

    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        frmMain.Hide()
        txtCall.Text = sCall
        txtLocator.Text = sLocator
        txtOffset.Text = dOffset

        Focus()

    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        On Error GoTo Ende
        Dim sFile As String
        Dim sPath As String

        sPath = App_Path()
        ' CodeBase is a URI, so App_Path returns a directory that starts with the six characters
        ' "file:\", and Mid drops them: "file:\C:\Beacon" becomes "C:\Beacon\beacon.ini".
        sFile = Mid(sPath & "\beacon.ini", 7, Len(sPath & "\beacon.ini") - 6)       'Pfad anpassen

        ' A non-numeric offset raises here and jumps to Ende before any setting is taken.
        dOffset = txtOffset.Text
        sCall = txtCall.Text
        sLocator = txtLocator.Text

        ' The file holds one value per line, in the order call, locator, offset, and any existing
        ' file is overwritten.
        Using sw As New StreamWriter(sFile)
            sw.WriteLine(sCall)
            sw.WriteLine(sLocator)
            sw.WriteLine(dOffset)
            sw.Close()
        End Using

' The error handler resumes here, skipping the file write, so the main form's labels still follow
' the new values.
Anzeigen:
        ' The four blocks cover each combination of empty and filled call and locator exactly
        ' once. A missing call is replaced by the Windows user name, and Label5, Label11, lblQRB
        ' and lblDirection are shown only when both values are set.
        If sCall = "" And sLocator = "" Then
            frmMain.lblLicensed.Visible = True
            frmMain.lblLicensed.Text = BenutzerName()
            frmMain.Label18.Visible = True
            frmMain.Label5.Visible = False
            frmMain.Label11.Visible = False
            frmMain.lblQRB.Visible = False
            frmMain.lblDirection.Visible = False
        End If

        If sCall <> "" And sLocator = "" Then
            frmMain.lblLicensed.Visible = True
            frmMain.lblLicensed.Text = sCall
            frmMain.Label18.Visible = True
            frmMain.Label5.Visible = False
            frmMain.Label11.Visible = False
            frmMain.lblQRB.Visible = False
            frmMain.lblDirection.Visible = False
        End If

        If sCall = "" And sLocator <> "" Then
            frmMain.lblLicensed.Visible = True
            frmMain.lblLicensed.Text = BenutzerName() & "  in  " & sLocator
            frmMain.Label18.Visible = True
            frmMain.Label5.Visible = False
            frmMain.Label11.Visible = False
            frmMain.lblQRB.Visible = False
            frmMain.lblDirection.Visible = False
        End If
        If sLocator <> "" And sCall <> "" Then
            frmMain.lblLicensed.Visible = True
            frmMain.lblLicensed.Text = sCall & "  in  " & sLocator
            frmMain.Label18.Visible = True
            frmMain.Label5.Visible = True
            frmMain.Label11.Visible = True
            frmMain.lblQRB.Visible = True
            frmMain.Label5.Visible = True
            frmMain.Label11.Visible = True
            frmMain.lblQRB.Visible = True
            frmMain.lblDirection.Visible = True
        End If

        ' Closing first and then showing frmMain restores the window that was hidden at load.
        Close()
        frmMain.Show()
        frmMain.WindowState = FormWindowState.Normal
        Exit Sub
Ende:
        ' An offset that is no number keeps the form open for a new entry. A beacon.ini that cannot
        ' be written leaves the settings in use until the program ends.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        If IsNumeric(txtOffset.Text) Then Resume Anzeigen

    End Sub

    ''' <summary>
    ''' Checks each key against the current text length, as if typing at the end. Lengths 0 to 1
    ''' accept A to R, 2 to 3 accept digits, 4 to 5 accept A to X, 6 to 7 digits and 8 to 9 A to X,
    ''' and at 10 only backspace is accepted. Backspace (code 8) passes every check. After "JO", a 6
    ''' is accepted but a letter is dropped.
    ''' </summary>
    Private Sub txtLocator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocator.KeyPress

        On Error GoTo Ende

        Dim KeyChar As String
        Dim Buchstabe As String

        KeyChar = e.KeyChar

        If Not (Asc(KeyChar) = 8) Then
            If Not (Asc(KeyChar) > 47 And Asc(KeyChar) < 58) Then
                If Not (Asc(KeyChar) > 64 And Asc(KeyChar) < 89) Then
                    If Not (Asc(KeyChar) > 96 And Asc(KeyChar) < 121) Then
                        ' A rejected key leaves Buchstabe unset, so the first Asc(Buchstabe) below
                        ' raises an error and jumps to Ende with the key already suppressed.
                        e.KeyChar = Nothing
                    Else
                        Buchstabe = UCase(KeyChar)
                    End If
                Else
                    Buchstabe = UCase(KeyChar)
                End If
            Else
                Buchstabe = UCase(KeyChar)
            End If
        Else
            Buchstabe = UCase(KeyChar)
        End If

        If txtLocator.Text = "" And (Asc(Buchstabe) > 82 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 1 And (Asc(Buchstabe) > 82 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 2 And (Asc(Buchstabe) > 57 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 48)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 3 And (Asc(Buchstabe) > 57 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 48)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 4 And (Asc(Buchstabe) > 88 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 5 And (Asc(Buchstabe) > 88 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 6 And (Asc(Buchstabe) > 57 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 48)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 7 And (Asc(Buchstabe) > 57 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 48)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 8 And (Asc(Buchstabe) > 88 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 9 And (Asc(Buchstabe) > 88 Or (Not (Asc(Buchstabe) = 8) And Asc(Buchstabe) < 65)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        If Len(txtLocator.Text) = 10 And (Not (Asc(Buchstabe) = 8)) Then
            e.KeyChar = Nothing
            Exit Sub
        End If

        ' Writing back the upper-cased character stores a typed "jo" as "JO", since the locator
        ' functions in modMain count letters from code 65, a capital A.
        e.KeyChar = Buchstabe
        Exit Sub
Ende:

    End Sub

End Class
