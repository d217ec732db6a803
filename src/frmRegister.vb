''' <summary>
''' Collects a user's name, street, postal code, city and e-mail plus a license key, stores them
''' through the sevLock_ user-data calls, and either checks the key or mails a license request. Load
''' fills the boxes from stored data, and every TextChanged handler calls setButton, which enables
''' the request and save buttons only when the inputs pass its length and format checks. Saving
''' writes all fields first and then asks sevLock_CheckKey whether the key fits them, saving on
''' success and re-reading stored data on failure. Requesting saves the address fields and sends
''' them by SMTP to a fixed recipient.
''' </summary>
Public Class frmRegister

    Private Sub btnEnde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnde.Click
        Close()
    End Sub


    Private Sub btnSpeichern_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                   Handles btnSpeichern.Click
        Dim s As String

        ' The address fields are set before the key check, since the error message treats the key
        ' as tied to these entered data; UserAddress is cleared and the street goes into
        ' UserAdress2, the slot Load reads it back from.
        Call sevLock_SetUserData(eUserData.UserName, _
                                 tbxName.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserAddress, "")
        Call sevLock_SetUserData(eUserData.UserAdress2, _
                                 tbxStrasse.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserPostalcode, _
                                 tbxPLZ.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserCity, _
                                 tbxOrt.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserOtherInfo, _
                                 tbxEmail.Text.Trim)

        s = tbxLizenz.Text.Trim

        ' A nonzero result counts as a matching key, and only then is the key stored in UserData9
        ' and the data saved.
        If (sevLock_CheckKey(s) <> 0) Then
            Call sevLock_SetUserData(eUserData.UserData9, _
                                     tbxLizenz.Text.Trim)
            Call sevLock_SaveUserData()
            MsgBox("Herzlichen Glückwunsch. Die Lizenzdaten wurden korrekt eingegeben!", _
                 vbOKOnly + vbInformation)
            Call Close()
        Else
            ' On a mismatch the stored user data is read again rather than saved, so the values
            ' set above are not persisted.
            Call sevLock_ReadUserData()
            MsgBox("Sorry, aber der eingebene Lizenz-Key passt nicht zu den eingegebenen Lizenzdaten!", _
                   vbOKOnly + vbCritical)
        End If
        Close()
    End Sub


    ''' <summary>
    ''' The license box is not prefilled, and assignments that change a box's text fire TextChanged,
    ''' so setButton also runs here.
    ''' </summary>
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbxName.Text = sevLock_GetUserData(eUserData.UserName)
        tbxStrasse.Text = sevLock_GetUserData(eUserData.UserAdress2)
        tbxPLZ.Text = sevLock_GetUserData(eUserData.UserPostalcode)
        tbxOrt.Text = sevLock_GetUserData(eUserData.UserCity)
        tbxEmail.Text = sevLock_GetUserData(eUserData.UserOtherInfo)
    End Sub

    ''' <summary>
    ''' Both buttons start disabled and are re-enabled from the current text, so clearing a box
    ''' disables them again. Request needs name, street, postal code and city each longer than three
    ''' characters and an e-mail containing @: a postal code "1234" passes, "123" does not. Save
    ''' needs a key of at least 21 characters.
    ''' </summary>
    Sub setButton()
        btnAnfordern.Enabled = False
        btnSpeichern.Enabled = False
        If tbxName.TextLength > 3 And tbxStrasse.TextLength > 3 And tbxPLZ.TextLength > 3 And tbxOrt.TextLength > 3 And tbxEmail.Text.Contains("@") Then
            btnAnfordern.Enabled = True
        End If
        If tbxLizenz.TextLength > 20 Then
            btnSpeichern.Enabled = True
        End If
    End Sub

    Private Sub tbxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxName.TextChanged
        setButton()
    End Sub

    Private Sub tbxStrasse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxStrasse.TextChanged
        setButton()
    End Sub

    Private Sub tbxPLZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxPLZ.TextChanged
        setButton()
    End Sub

    Private Sub tbxOrt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxOrt.TextChanged
        setButton()
    End Sub

    Private Sub tbxEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxEmail.TextChanged
        setButton()
    End Sub

    Private Sub tbxLizenz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbxLizenz.TextChanged
        setButton()
    End Sub

    Private Sub btnAnfordern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnfordern.Click
        ' Only the address fields are stored before sending; the e-mail goes into the message but
        ' is not saved here, unlike in btnSpeichern_Click.
        Call sevLock_SetUserData(eUserData.UserName, tbxName.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserAdress2, tbxStrasse.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserPostalcode, tbxPLZ.Text.Trim)
        Call sevLock_SetUserData(eUserData.UserCity, tbxOrt.Text.Trim)
        Call sevLock_SaveUserData()
        Dim mail As New System.Net.Mail.MailMessage
        Dim smtp As New System.Net.Mail.SmtpClient
        Dim body As String
        body = "Name: " + tbxName.Text.Trim + vbNewLine
        body += "Strasse: " + tbxStrasse.Text.Trim + vbNewLine
        body += "PLZ: " + tbxPLZ.Text.Trim + vbNewLine
        body += "Ort: " + tbxOrt.Text.Trim + vbNewLine
        body += "E-Mail: " + tbxEmail.Text.Trim + vbNewLine
        ' The host comes from application settings, while port and encryption are fixed in code.
        smtp.Host = My.Settings.SmtpServer
        smtp.Port = 465
        smtp.EnableSsl = True
        smtp.Credentials = New System.Net.NetworkCredential("software@mailhost.example", "<SMTP_PASSWORD>")

        mail.Subject = "Lizenzanfrage"
        ' The user's own address is sender and reply-to, so answers to the request go back to
        ' them.
        mail.From = New System.Net.Mail.MailAddress(tbxEmail.Text)
        mail.Sender = New System.Net.Mail.MailAddress(tbxEmail.Text)
        mail.ReplyToList.Add(tbxEmail.Text)
        mail.To.Add("software@softwarehaus.example")
        mail.Body = body
        ' The form closes only after a successful send; an exception leaves it open and shows the
        ' error text so the user can try again.
        Try
            smtp.Send(mail)
            MessageBox.Show("Die Anforderung wurde versandt. Nach dem Geldeingang erhalten Sie den Lizenzschlüssel per E-Mail.", "E-Mail-Versand", _
                                                           MessageBoxButtons.OK, _
                                                           MessageBoxIcon.Information)
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub
End Class
