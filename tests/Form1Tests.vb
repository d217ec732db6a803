Imports Bilder_Kopieren_Version_2

Public Class Form1Tests
    Inherits MitOrdnern

    ''' <summary>
    ''' The count of "Fertig" messages is taken before the click, so a second run in the same test
    ''' waits for a new "Fertig" and not the earlier one. The run also counts as finished only once
    ''' the copy button is enabled again and tmrZähler has stopped.
    ''' </summary>
    Private Sub Kopieren(m As Meldungen, f As Form1)
        Dim fertig = m.Texte.FindAll(Function(t) t = "Fertig").Count
        f.btnKopieren.PerformClick()
        m.WartenBis(Function() m.Texte.FindAll(Function(t) t = "Fertig").Count > fertig AndAlso f.btnKopieren.Enabled AndAlso Not f.tmrZähler.Enabled)
    End Sub

    ''' <summary>
    ''' Turns each status row into "Status Ziel Colour", for example "OK
    ''' \2015\07\2015-07-04_14-03-22.jpg LightGreen". A row with an empty Ziel gives two spaces, as
    ''' in "Datum nicht erkannt  OrangeRed".
    ''' </summary>
    Private Function Zeilen(f As Form1) As List(Of String)
        Return f.dgvStatus.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Status").Value & " " & r.Cells("Ziel").Value & " " & r.DefaultCellStyle.BackColor.Name)).ToList()
    End Function

    <Fact>
    Public Sub Start_ZeigtDemoversionUndGespeicherteEinstellungen()
        Bilder_Kopieren_Version_2.My.MySettings.Default.Doppelt = True
        Using m As New Meldungen, f As New Form1
            f.Show()
            ' The demo notice appears because sevLock_IsRegistered returns 0, and waiting for it
            ' means the form's startup has finished.
            m.WartenBis(Function() m.Enthält("Es werden nur 20 Bilder kopiert."))
            ' Setting Doppelt before the form exists checks that the form reads the saved option
            ' when it loads, because the MitOrdnern constructor had reset it to False.
            Assert.Equal("BilderKopierenVersion2 B0  Demoversion", f.Text)
            Assert.Equal({quelle, ziel, zielVideo}, {f.tbxQuelle.Text, f.tbxZielBilder.Text, f.tbxZielVideo.Text})
            Assert.True(f.cbxDoppelt.Checked)
            ' A new licence file holds no future LastStart, so sevLock_StartUp succeeds and the
            ' clock warning must not appear.
            Assert.False(m.Enthält("Das Systemdatum wurde verstellt."))
        End Using
    End Sub

    <Fact>
    Public Sub Start_WarntBeiZurückgestellterUhr()
        ' The licence module keeps its file under ApplicationData, which on Mono follows
        ' XDG_CONFIG_HOME; MitOrdnern points that variable at the test folder.
        Dim lizenz = Path.Combine(ordner, "WEB-Service Max Mustermann.lic")
        ' A LastStart one day ahead makes Now earlier than the stored time, so sevLock_StartUp
        ' returns False with ErrorCode_WrongDate.
        File.WriteAllText(lizenz, "LastStart=" & Now.AddDays(1).ToString("o"))
        Using m As New Meldungen, f As New Form1
            f.Show()
            m.WartenBis(Function() m.Enthält("Es werden nur 20 Bilder kopiert."))
            Assert.True(m.Enthält("Das Systemdatum wurde verstellt."))
            ' After the warning the file must hold Expired=1, which is what sevLock_SetExpired(1)
            ' writes.
            Assert.Contains("Expired=1", File.ReadAllText(lizenz))
        End Using
    End Sub

    <Fact>
    Public Sub Suchen_ÖffnetDenOrdnerdialogJedesFelds()
        Using m As New Meldungen, f As New Form1
            f.Show()
            ' Meldungen only clicks OK, so the expected values show that each dialog returns the
            ' path already in its own box.
            f.tbxZielBilder.Text = quelle
            f.tbxZielVideo.Text = ordner
            For Each knopf In {f.btnQuelle, f.btnZiel, f.btnVideo}
                knopf.PerformClick()
            Next
            Assert.Equal(3, m.Ordnerdialoge)
            Assert.Equal({quelle, quelle, ordner}, {f.tbxQuelle.Text, f.tbxZielBilder.Text, f.tbxZielVideo.Text})
        End Using
    End Sub

    <Fact>
    Public Sub Kopieren_BenenntNachExifDatum()
        ' a.jpg and sub\b.jpg share one Exif date, c.jpg has another and n.jpg has no Exif. With
        ' Doppelt off, the second file with the shared date must give "Datei vorhanden" rather
        ' than a new name.
        File.WriteAllBytes(Path.Combine(quelle, "a.jpg"), Jpeg("2015:07:04 14:03:22"))
        Directory.CreateDirectory(Path.Combine(quelle, "sub"))
        File.WriteAllBytes(Path.Combine(quelle, "sub", "b.jpg"), Jpeg("2015:07:04 14:03:22"))
        File.WriteAllBytes(Path.Combine(quelle, "c.jpg"), Jpeg("2019:12:24 18:00:00"))
        File.WriteAllBytes(Path.Combine(quelle, "n.jpg"), Jpeg())
        Using m As New Meldungen, f As New Form1
            f.Show()
            Kopieren(m, f)
            ' Which of the two equal-dated files is copied depends on the processing order. The
            ' rows are therefore sorted with the "vorhanden" row last and the rest alphabetically.
            Assert.Equal({"Datum nicht erkannt  OrangeRed", "OK \2015\07\2015-07-04_14-03-22.jpg LightGreen",
                          "OK \2019\12\2019-12-24_18-00-00.jpg LightGreen", "Datei vorhanden \2015\07\2015-07-04_14-03-22.jpg LightYellow"},
                         Zeilen(f).OrderBy(Function(z) z.Contains("vorhanden")).ThenBy(Function(z) z))
            Assert.True(File.Exists(Path.Combine(ziel, "2015", "07", "2015-07-04_14-03-22.jpg")))
            Assert.True(File.Exists(Path.Combine(ziel, "2019", "12", "2019-12-24_18-00-00.jpg")))
            ' Only two files may exist: the undated image is skipped, and the duplicate neither
            ' overwrites the first copy nor gets a new name.
            Assert.Equal(2, Directory.GetFiles(ziel, "*", SearchOption.AllDirectories).Length)
            ' The sources stay because MitOrdnern set OriginalLöschen to False.
            Assert.True(File.Exists(Path.Combine(quelle, "a.jpg")))
            ' The counter includes every file, the failed and skipped ones as well: 4 of 4.
            Assert.Equal("Bild 4 von 4 bearbeitet.", f.lblStatus.Text)
            Assert.True(f.tbxQuelle.Enabled AndAlso f.tbxZielBilder.Enabled AndAlso f.tbxZielVideo.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Kopieren_OhneQuellordner_Meldet()
        ' If the source folder is missing, the run must stop with a message before any target
        ' folder is created.
        Bilder_Kopieren_Version_2.My.MySettings.Default.QuellOrdner = Path.Combine(ordner, "fehlt")
        Using m As New Meldungen, f As New Form1
            f.Show()
            f.btnKopieren.PerformClick()
            m.WartenBis(Function() m.Enthält("Der Quellordner ist nicht verfügbar"))
            Assert.False(Directory.Exists(ziel))
            Assert.True(f.tbxQuelle.Enabled AndAlso f.tbxZielBilder.Enabled AndAlso f.tbxZielVideo.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Optionen_DoppeltOhneDatumUndLöschen()
        ' Doppelt gives the second 14-03-22 image the suffix _01. KeinDatum names the Exif-less
        ' n.jpg and the non-JPEG x.jpg by their write times, which are one second apart so the two
        ' names differ. clip.mp4 goes to the video folder.
        File.WriteAllBytes(Path.Combine(quelle, "a.jpg"), Jpeg("2015:07:04 14:03:22"))
        Directory.CreateDirectory(Path.Combine(quelle, "sub"))
        File.WriteAllBytes(Path.Combine(quelle, "sub", "b.jpg"), Jpeg("2015:07:04 14:03:22"))
        File.WriteAllBytes(Path.Combine(quelle, "n.jpg"), Jpeg())
        ' VB date literals are month first, so this is 2 March 2011, giving
        ' \2011\03\2011-03-02_10-20-30.jpg.
        File.SetLastWriteTime(Path.Combine(quelle, "n.jpg"), #3/2/2011 10:20:30 AM#)
        File.WriteAllText(Path.Combine(quelle, "x.jpg"), "kein JPEG")
        File.SetLastWriteTime(Path.Combine(quelle, "x.jpg"), #3/2/2011 10:20:31 AM#)
        File.WriteAllText(Path.Combine(quelle, "clip.mp4"), "video")
        File.SetLastWriteTime(Path.Combine(quelle, "clip.mp4"), #5/6/2020 7:08:09 AM#)
        Using m As New Meldungen, f As New Form1
            f.Show()
            f.cbxDoppelt.Checked = True
            f.cbxKeinDatum.Checked = True
            f.cbxLöschen.Checked = True
            ' Ticking cbxLöschen asks for confirmation, and Meldungen answers with the first
            ' button (Ja), so the box must stay checked.
            m.WartenBis(Function() m.Enthält("Erfolgreich kopierte Quelldateien wirklich löschen?"))
            Assert.True(f.cbxLöschen.Checked)
            Kopieren(m, f)
            Assert.Contains("OK Doppelt \2015\07\2015-07-04_14-03-22_01.jpg LightGreen", Zeilen(f))
            For Each datei In {"2015\07\2015-07-04_14-03-22.jpg", "2015\07\2015-07-04_14-03-22_01.jpg", "2011\03\2011-03-02_10-20-30.jpg", "2011\03\2011-03-02_10-20-31.jpg"}
                Assert.True(File.Exists(Path.Combine(ziel, datei)), datei)
            Next
            Assert.True(File.Exists(Path.Combine(zielVideo, "2020", "05", "2020-05-06_07-08-09.mp4")))
            ' GetFiles counts only files, so empty subfolders may remain; every copied source
            ' file, including the one in sub, must be gone.
            Assert.Empty(Directory.GetFiles(quelle, "*", SearchOption.AllDirectories))
        End Using
    End Sub

    <Fact>
    Public Sub Videos_NachDateidatum()
        ' All four extensions count as video and are named by write time: 7:08:09 AM on 6 May 2020
        ' gives \2020\05\2020-05-06_07-08-09 plus the extension.
        For Each name In {"clip.mp4", "clip2.mpg", "clip3.mpeg", "clip4.flv"}
            File.WriteAllText(Path.Combine(quelle, name), name)
            File.SetLastWriteTime(Path.Combine(quelle, name), #5/6/2020 7:08:09 AM#)
        Next
        Using m As New Meldungen, f As New Form1
            f.Show()
            Kopieren(m, f)
            For Each endung In {".mp4", ".mpg", ".mpeg", ".flv"}
                Assert.Contains("OK \2020\05\2020-05-06_07-08-09" & endung & " LightGreen", Zeilen(f))
                Assert.True(File.Exists(Path.Combine(zielVideo, "2020", "05", "2020-05-06_07-08-09" & endung)), endung)
            Next
            Assert.True(File.Exists(Path.Combine(quelle, "clip.mp4")))
        End Using
    End Sub

    <Fact>
    Public Sub Stop_SpätererLaufKopiertWeiter()
        ' The seconds 10 to 19 give ten different target names.
        For i = 10 To 19
            File.WriteAllBytes(Path.Combine(quelle, i & ".jpg"), Jpeg("2015:07:04 14:03:" & i))
        Next
        Using m As New Meldungen, f As New Form1
            f.Show()
            f.btnKopieren.PerformClick()
            ' Stop right after the start lets the first run copy some or none of the files. The
            ' second run must then bring the total in ziel to all ten.
            f.btnStop.PerformClick()
            m.WartenBis(Function() m.Enthält("Fertig") AndAlso Not f.tmrZähler.Enabled)
            Kopieren(m, f)
            Assert.Equal(10, Directory.GetFiles(ziel, "*.jpg", SearchOption.AllDirectories).Length)
        End Using
    End Sub

    <Fact>
    Public Sub Demoversion_Kopiert20DateienJeSitzung()
        ' There are 25 images with seconds 10 to 34, all with valid and distinct names, so the
        ' demo limit alone decides how many are copied.
        For i = 10 To 34
            File.WriteAllBytes(Path.Combine(quelle, i & ".jpg"), Jpeg("2015:07:04 14:03:" & i))
        Next
        Using m As New Meldungen, f As New Form1
            f.Show()
            Kopieren(m, f)
            Assert.Equal(20, f.dgvStatus.Rows.Count)
            Assert.Equal(20, Directory.GetFiles(ziel, "*.jpg", SearchOption.AllDirectories).Length)
            ' With the target folder gone, nothing could be "vorhanden". An empty grid in the
            ' second run therefore shows that the limit of 20 counts per form session.
            Directory.Delete(ziel, True)
            Kopieren(m, f)
            Assert.Equal(0, f.dgvStatus.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Einstellungen_BleibenNachDemSchließen()
        Using m As New Meldungen, f As New Form1
            f.Show()
            f.tbxQuelle.Text = ziel
            f.tbxZielBilder.Text = quelle
            ' An empty video target must also come back empty after the reload.
            f.tbxZielVideo.Text = ""
            f.cbxKeinDatum.Checked = True
            f.Close()
        End Using
        ' Save followed by Reload makes the second form read the values back from storage and not
        ' from memory.
        Bilder_Kopieren_Version_2.My.MySettings.Default.Save()
        Bilder_Kopieren_Version_2.My.MySettings.Default.Reload()
        Using m As New Meldungen, f As New Form1
            f.Show()
            Assert.Equal({ziel, quelle, ""}, {f.tbxQuelle.Text, f.tbxZielBilder.Text, f.tbxZielVideo.Text})
            Assert.True(f.cbxKeinDatum.Checked)
            Assert.False(f.cbxDoppelt.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Hilfe_ÖffnetDieHilfeseite()
        Using m As New Meldungen, f As New Form1
            f.Show()
            f.btnHilfe.PerformClick()
            ' Single fails if the click opened no help form or more than one.
            Dim hilfe = Application.OpenForms.OfType(Of frmHilfe)().Single()
            Assert.True(hilfe.Visible)
            ' CodeBase gives the assembly's location as a file URI, hence the conversion through
            ' Uri to a local path.
            Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(New Uri(GetType(Form1).Assembly.CodeBase).LocalPath), "hilfe.html")))
            hilfe.Close()
        End Using
    End Sub
End Class
