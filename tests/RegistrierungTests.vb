Imports System.Net.Sockets
Imports Bilder_Kopieren_Version_2
Imports Bilder_Kopieren_Version_2.modLock

Public Class RegistrierungTests
    Inherits MitOrdnern

    ''' <summary>
    ''' Fills every required field with valid values, and the tests then spoil single fields from
    ''' here.
    ''' </summary>
    Private Shared Sub Ausfüllen(r As frmRegister)
        r.tbxName.Text = "Erika Muster"
        r.tbxStrasse.Text = "Hauptstr. 1"
        r.tbxPLZ.Text = "12345"
        r.tbxOrt.Text = "Musterstadt"
        r.tbxEmail.Text = "erika@example.org"
    End Sub

    <Fact>
    Public Sub Registrierung_ZeigtDatenUndPrüftEingaben()
        Using m As New Meldungen, f As New Form1
            f.Show()
            ' User data is saved after startup, and the registration form must show it.
            ' UserAdress2 fills the street box, while PLZ stays empty because none was saved.
            sevLock_SetUserData(eUserData.UserName, "Erika Muster")
            sevLock_SetUserData(eUserData.UserAdress2, "Hauptstr. 1")
            sevLock_SaveUserData()
            Dim gezeigt As String() = Nothing
            Dim knöpfe As New List(Of String)
            ' The asserts after the click at 387 rely on btnRegister returning only after the
            ' registration form, run by this action, has closed.
            m.Bei(Of frmRegister)(
                Sub(r)
                    gezeigt = {r.tbxName.Text, r.tbxStrasse.Text, r.tbxPLZ.Text}
                    Ausfüllen(r)
                    ' Valid data enables Anfordern, while Speichern stays off without a key. An
                    ' e-mail without "@" disables Anfordern, and so does a three-digit PLZ. A key
                    ' of 20 characters keeps Speichern off, and one of 21 turns it on.
                    knöpfe.Add(r.btnAnfordern.Enabled & "/" & r.btnSpeichern.Enabled)
                    r.tbxEmail.Text = "erika.example.org"
                    knöpfe.Add(r.btnAnfordern.Enabled.ToString)
                    r.tbxEmail.Text = "erika@example.org"
                    r.tbxPLZ.Text = "123"
                    knöpfe.Add(r.btnAnfordern.Enabled.ToString)
                    r.tbxLizenz.Text = New String("A"c, 20)
                    knöpfe.Add(r.btnSpeichern.Enabled.ToString)
                    r.tbxLizenz.Text = New String("A"c, 21)
                    knöpfe.Add(r.btnSpeichern.Enabled.ToString)
                    ' sevLock_CheckKey refuses every key, so saving shows the mismatch message.
                    ' The changed name is not stored, which the asserts at 391 and 392 confirm.
                    r.tbxName.Text = "Max Neu"
                    r.btnSpeichern.PerformClick()
                End Sub)
            f.btnRegister.PerformClick()
            Assert.Equal({"Erika Muster", "Hauptstr. 1", ""}, gezeigt)
            Assert.Equal({"True/False", "False", "False", "False", "True"}, knöpfe)
            Assert.True(m.Enthält("Sorry, aber der eingebene Lizenz-Key passt nicht"))
            Assert.Equal("Erika Muster", sevLock_GetUserData(eUserData.UserName))
            Assert.Null(sevLock_GetUserData(eUserData.UserData9))
            Assert.Equal("BilderKopierenVersion2 B0  Demoversion", f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LizenzAnfordern_SendetMailUndSpeichertDaten()
        Bilder_Kopieren_Version_2.My.MySettings.Default("SmtpServer") = "localhost"
        ' The first ".." removes the assembly's file name, so the stubs folder lies four levels
        ' above the assembly's folder.
        Dim stubs = Path.GetFullPath(Path.Combine(New Uri(GetType(RegistrierungTests).Assembly.CodeBase).LocalPath, "..\..\..\..\..\stubs"))
        Dim postfach = Path.Combine(ordner, "post")
        Using server = Process.Start(New ProcessStartInfo("/usr/bin/python3", String.Format("""{0}/mailserver.py"" ""{0}/localhost.pem"" ""{0}/localhost.key"" ""{1}""", stubs, postfach)) With {.UseShellExecute = False})
            Try
                Dim ende = Now.AddSeconds(20)
                ' Polls every 100 ms for up to 20 seconds and gives up early if the server process
                ' ends.
                While Not Erreichbar() AndAlso Not server.HasExited AndAlso Now < ende
                    Threading.Thread.Sleep(100)
                End While
                Assert.True(Erreichbar(), "the mail stand-in did not start; it needs the certificate that the README makes")
                Using m As New Meldungen, f As New Form1
                    f.Show()
                    ' Mono looks for the trusted certificate of the stand-in under the user's own folder.
                    Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", konfiguration)
                    m.Bei(Of frmRegister)(
                        Sub(r)
                            Ausfüllen(r)
                            r.btnAnfordern.PerformClick()
                            ' A successful send closes the form by itself; if it is still visible,
                            ' btnEnde closes it so the click at 419 can return.
                            If r.Visible Then r.btnEnde.PerformClick()
                        End Sub)
                    f.btnRegister.PerformClick()
                    Assert.True(m.Enthält("Die Anforderung wurde versandt."), String.Join(" | ", m.Texte))
                    ' The mail server writes each received message as a file in post\new, and
                    ' Single requires exactly one.
                    Dim mail = File.ReadAllText(Directory.GetFiles(Path.Combine(postfach, "new")).Single())
                    For Each teil In {"Subject: Lizenzanfrage", "To: software@softwarehaus.example", "From: erika@example.org",
                                      "Name: Erika Muster", "Strasse: Hauptstr. 1", "PLZ: 12345", "Ort: Musterstadt", "E-Mail: erika@example.org"}
                        Assert.Contains(teil, mail)
                    Next
                    Dim gezeigt As String() = Nothing
                    m.Bei(Of frmRegister)(
                        Sub(r)
                            gezeigt = {r.tbxName.Text, r.tbxStrasse.Text, r.tbxPLZ.Text, r.tbxOrt.Text}
                            r.btnEnde.PerformClick()
                        End Sub)
                    ' Reopening the form shows that the request stored all four fields as user
                    ' data.
                    f.btnRegister.PerformClick()
                    Assert.Equal({"Erika Muster", "Hauptstr. 1", "12345", "Musterstadt"}, gezeigt)
                End Using
            Finally
                ' The server is stopped even when an assert fails, so it does not outlive the
                ' test.
                If Not server.HasExited Then server.Kill()
                server.WaitForExit()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub LizenzAnfordern_OhneServer_BleibtOffen()
        Bilder_Kopieren_Version_2.My.MySettings.Default("SmtpServer") = "localhost"
        ' Nothing may be listening on port 465, so the send must fail.
        Assert.False(Erreichbar())
        Dim offen As Boolean
        Using m As New Meldungen, f As New Form1
            f.Show()
            m.Bei(Of frmRegister)(
                Sub(r)
                    Ausfüllen(r)
                    r.btnAnfordern.PerformClick()
                    ' Read before btnEnde: a failed send must leave the form open.
                    offen = r.Visible
                    r.btnEnde.PerformClick()
                End Sub)
            f.btnRegister.PerformClick()
            Assert.True(offen)
            ' Two messages are expected: the startup demo notice and a single one about the failed
            ' send.
            Assert.Equal(2, m.Texte.Count)
            Assert.False(m.Enthält("Die Anforderung wurde versandt."))
        End Using
    End Sub

    ''' <summary>
    ''' The connect succeeds only while something listens on port 465; a refused connection raises
    ''' SocketException and gives False.
    ''' </summary>
    Private Shared Function Erreichbar() As Boolean
        Try
            Using c As New TcpClient("localhost", 465)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function
End Class
