' Sorts photos and videos from a source folder tree into year/month folders under separate image
' and video targets, naming each file by its date. A copy click starts two threads on the same
' root. One walks the tree to count matching files into zähler.gesamt. The other copies them and
' raises zähler.aktuell. Each outcome travels as a StructErgebnis through bgwZählen.ReportProgress
' to bgw_ProgressChanged, which adds a coloured grid row, while tmrZähler polls zähler for the
' progress bar, label and taskbar. Both threads stop on bgwZählen.CancellationPending, and options
' are loaded on start and saved on close.
Imports System.IO
Imports System.Windows
Imports ExifLib
Imports Microsoft.WindowsAPICodePack
Imports Microsoft.WindowsAPICodePack.Taskbar

Public Class Form1
    ''' <summary>
    ''' Row styles picked by SetDGV from the status text: green for a copy, yellow for an existing
    ''' target, orange-red for everything else.
    ''' </summary>
    Dim csgrün As New DataGridViewCellStyle With {.BackColor = Color.LightGreen}
    Dim csgelb As New DataGridViewCellStyle With {.BackColor = Color.LightYellow}
    Dim csrot As New DataGridViewCellStyle With {.BackColor = Color.OrangeRed}

    ''' <summary>
    ''' Files seen by KopierenOrdner while unregistered, any file type included. It is never reset,
    ''' so the limit of 20 spans every run in one session.
    ''' </summary>
    Dim counter As Integer = 0

    ''' <summary>
    ''' Payload of one grid row: source and target paths with the root folders stripped, plus a
    ''' status text that SetDGV maps to a colour.
    ''' </summary>
    Private Structure StructErgebnis
        Dim quelle, ziel, status As String
    End Structure

    ''' <summary>
    ''' Progress shared by three parties: the counting thread fills gesamt, the copy thread raises
    ''' aktuell, and aktiv keeps the timer running until Kopieren ends.
    ''' </summary>
    Private Structure StructZählen
        Dim aktiv As Boolean
        Dim gesamt As Integer
        Dim aktuell As Integer
    End Structure

    Dim zähler As New StructZählen

    ''' <summary>
    ''' Root handed to both threads, whose entry methods take no argument.
    ''' </summary>
    Dim aktuellerOrdner As String = ""

    ''' <summary>
    ''' Lower-case extensions treated as video; callers lower-case FileInfo.Extension first, so
    ''' ".MOV" matches too.
    ''' </summary>
    Dim videos() As String = {".mp4", ".mov", ".mpg", ".mpeg", ".flv"}

    ''' <summary>
    ''' Opens the picker at the current text and writes back the choice; on Cancel SelectedPath
    ''' keeps the preset, so the box is unchanged.
    ''' </summary>
    Private Sub btnQuelle_Click(sender As Object, e As EventArgs) Handles btnQuelle.Click
        fbdQuelle.SelectedPath = tbxQuelle.Text
        fbdQuelle.ShowDialog()
        tbxQuelle.Text = fbdQuelle.SelectedPath
    End Sub

    ''' <summary>
    ''' Same pattern as btnQuelle_Click, for the video target.
    ''' </summary>
    Private Sub btnVideo_Click(sender As Object, e As EventArgs) Handles btnVideo.Click
        fbdVideo.SelectedPath = tbxZielVideo.Text
        fbdVideo.ShowDialog()
        tbxZielVideo.Text = fbdVideo.SelectedPath
    End Sub

    Private Sub btnZiel_Click(sender As Object, e As EventArgs) Handles btnZiel.Click
        fbdZiel.SelectedPath = tbxZielBilder.Text
        fbdZiel.ShowDialog()
        tbxZielBilder.Text = fbdZiel.SelectedPath
    End Sub

    ''' <summary>
    ''' The threads read the target text boxes and the check boxes themselves during the run, so the
    ''' inputs are locked before anything starts.
    ''' </summary>
    Private Sub btnKopieren_Click(sender As Object, e As EventArgs) Handles btnKopieren.Click
        tbxQuelle.Enabled = False
        tbxZielBilder.Enabled = False
        tbxZielVideo.Enabled = False

        Dim quelle = tbxQuelle.Text
        Dim ziel = tbxZielBilder.Text
        Dim zielvideo = tbxZielVideo.Text

        dgvStatus.Rows.Clear()
        ' A new worker, so that a Stop of an earlier run no longer stands as CancellationPending.
        bgwZählen = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}

        If Directory.Exists(quelle) Then
            ' An empty target switches that file type off: DateienZählen and KopierenOrdner skip
            ' it. A failed create only shows a message; the run still starts.
            If ziel <> "" Then
                If Not Directory.Exists(ziel) Then
                    Try
                        Directory.CreateDirectory(ziel)
                    Catch ex As Exception
                        MessageBox.Show("Der Zielordner kann nicht erstellt werden", "Kein Ordner", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If

            If zielvideo <> "" Then
                If Not Directory.Exists(zielvideo) Then
                    Try
                        Directory.CreateDirectory(zielvideo)
                    Catch ex As Exception
                        MessageBox.Show("Der Zielordner kann nicht erstellt werden", "Kein Ordner", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End If

            btnEnable(False)

            ' Reset before the threads start so the first tick shows no figures from the previous
            ' run.
            zähler.aktuell = 0
            zähler.gesamt = 0
            zähler.aktiv = True
            tmrZähler.Start()

            aktuellerOrdner = quelle

            ' Counting and copying run at once, so gesamt can still grow while aktuell rises; each
            ' tick refreshes the bar's maximum.
            Dim thrZählen = New System.Threading.Thread(AddressOf AnzahlErmitteln)
            thrZählen.Start()

            Dim thrKopieren = New System.Threading.Thread(AddressOf Kopieren)
            thrKopieren.Start()
        Else
            MessageBox.Show("Der Quellordner ist nicht verfügbar", "Kein Ordner", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' btnEnable also re-enables the text boxes disabled at the top.
            btnEnable(True)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Only signals: the threads finish their current file and unwind, and Kopieren still reports
    ''' the end and shows "Fertig".
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        btnEnable(True)

        ' Both worker threads poll bgwZählen.CancellationPending. CancelAsync requires
        ' WorkerSupportsCancellation, which the designer and btnKopieren_Click set.
        bgwZählen.CancelAsync()

        tbxQuelle.Enabled = True
        tbxZielBilder.Enabled = True
        tbxZielVideo.Enabled = True
    End Sub

    Private Sub AnzahlErmitteln()
        DateienZählen(aktuellerOrdner)
    End Sub

    ''' <summary>
    ''' Recursively adds to zähler.gesamt one per .jpg when an image target is set and one per video
    ''' extension when a video target is set; with both set, a folder holding a.jpg, b.mov and c.txt
    ''' adds 2. An exception ends only this folder's count; the parent goes on with its next
    ''' subfolder.
    ''' </summary>
    Public Sub DateienZählen(ordner As String)
        Try
            For Each datei In Directory.GetFiles(ordner)
                If bgwZählen.CancellationPending Then Exit For
                Dim file = New FileInfo(datei)

                If tbxZielBilder.Text <> "" Then
                    If file.Extension.ToLower = ".jpg" Then
                        zähler.gesamt += 1
                    End If
                End If

                If tbxZielVideo.Text <> "" Then
                    If videos.Contains(file.Extension.ToLower) Then
                        zähler.gesamt += 1
                    End If
                End If
            Next

            For Each unterOrdner In Directory.GetDirectories(ordner)
                If bgwZählen.CancellationPending Then Exit For
                DateienZählen(unterOrdner)
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' After the whole tree, clearing aktiv lets the timer show final figures once and stop, and
    ''' ReportProgress(1) makes bgw_ProgressChanged re-enable the controls.
    ''' </summary>
    Private Sub Kopieren()
        KopierenOrdner(aktuellerOrdner)
        zähler.aktiv = False
        bgwZählen.ReportProgress(1)
        MessageBox.Show("Fertig")
    End Sub

    ''' <summary>
    ''' Per file, a video is handled before an image. Once the demo counter passes 20, every
    ''' folder's loop exits at its first file, because counter stays above 20. Cancellation is
    ''' checked only in the file loop, so subfolders are still entered but each exits at once.
    ''' </summary>
    Public Sub KopierenOrdner(ordner As String)
        Try
            For Each datei In Directory.GetFiles(ordner)
                If bgwZählen.CancellationPending Then Exit For

                If modLock.sevLock_IsRegistered = 0 Then
                    counter += 1
                    If counter > 20 Then
                        ' Abbruch
                        Exit For
                    End If
                End If

                Dim file = New FileInfo(datei)

                If tbxZielVideo.Text <> "" Then
                    If videos.Contains(file.Extension.ToLower) Then
                        KopierenMp4(datei, tbxZielVideo.Text)
                    End If
                End If

                If tbxZielBilder.Text <> "" Then
                    If file.Extension.ToLower = ".jpg" Then
                        KopierenBild(datei, tbxZielBilder.Text)
                    End If
                End If
            Next

            For Each unterOrdner In Directory.GetDirectories(ordner)
                ' Skips the image target when it sits inside the source, so copies are not read
                ' back; the match is an exact string comparison with the path GetDirectories
                ' returns.
                If unterOrdner <> tbxZielBilder.Text Then
                    KopierenOrdner(unterOrdner)
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Files each photo under Ziel\year\month with its capture date as the name. Every outcome
    ''' adds one grid row; a failed copy shows as "Fehler".
    ''' </summary>
    Private Sub KopierenBild(Bild As String, Ziel As String)
        Try
            Dim D As DateTime
            Try
                ' DateTimeOriginal is the preferred date; D keeps its default (year 1) when it is
                ' missing and cbxKeinDatum is off.
                Using exr As New ExifReader(Bild)
                    Dim Blende As Double
                    exr.GetTagValue(ExifTags.FNumber, Blende)

                    If exr.GetTagValue(ExifTags.DateTimeOriginal, D) = False Then
                        ' Fallback: the earlier of creation and last-write time, as KopierenMp4
                        ' always uses.
                        If cbxKeinDatum.Checked Then
                            Dim dateiInfo = New FileInfo(Bild)
                            Dim date1 = dateiInfo.CreationTime
                            Dim date2 = dateiInfo.LastWriteTime
                            If date1 < date2 Then
                                D = date1
                            Else
                                D = date2
                            End If
                        End If
                    End If
                End Using
            Catch ex As Exception
                ' Same fallback when the file cannot be read as EXIF at all.
                If cbxKeinDatum.Checked Then
                    Dim dateiInfo = New FileInfo(Bild)
                    Dim date1 = dateiInfo.CreationTime
                    Dim date2 = dateiInfo.LastWriteTime
                    If date1 < date2 Then
                        D = date1
                    Else
                        D = date2
                    End If
                End If
            End Try

            ' The string is converted to a date for the comparison; the default year 1 fails it,
            ' so undated photos get "Datum nicht erkannt".
            If D > "01.01.1900" Then
                ' Example: taken 2021-03-07 14:05:09 gives Ziel\2021\03\2021-03-07_14-05-09.jpg;
                ' the original name is dropped.
                Dim monatsOrdner = Ziel & "\" & D.Year & "\" & D.ToString("MM")
                If Not Directory.Exists(monatsOrdner) Then Directory.CreateDirectory(monatsOrdner)
                Dim ziel2 = monatsOrdner & "\" & D.ToString("yyyy-MM-dd_HH-mm-ss") & ".jpg"

                ' Copy never overwrites. The source is deleted only after a successful copy, and a
                ' failed delete is ignored and still reported as OK.
                If Not File.Exists(ziel2) Then
                    File.Copy(Bild, ziel2, False)
                    If cbxLöschen.Checked Then
                        Try
                            File.Delete(Bild)
                        Catch ex As Exception
                        End Try
                    End If
                    Dim Ergebnis As New StructErgebnis
                    ' Replace shortens the grid text by removing the root folder; it removes every
                    ' occurrence, not just the leading one.
                    Ergebnis.quelle = Bild.Replace(tbxQuelle.Text, "")
                    Ergebnis.ziel = ziel2.Replace(tbxZielBilder.Text, "")
                    Ergebnis.status = "OK"
                    bgwZählen.ReportProgress(0, Ergebnis)
                Else
                    ' Same-second photos get a two-digit suffix: if ..._14-05-09.jpg and
                    ' ..._14-05-09_01.jpg exist, the copy becomes ..._14-05-09_02.jpg.
                    If cbxDoppelt.Checked Then
                        Dim copycount = 1
                        Dim Ziel3 = ziel2.Replace(".jpg", "_" & copycount.ToString("D2") & ".jpg")

                        While File.Exists(Ziel3)
                            copycount += 1
                            Ziel3 = ziel2.Replace(".jpg", "_" & copycount.ToString("D2") & ".jpg")
                        End While
                        File.Copy(Bild, Ziel3, False)
                        If cbxLöschen.Checked Then
                            Try
                                File.Delete(Bild)
                            Catch ex As Exception
                            End Try
                        End If
                        Dim Ergebnis As New StructErgebnis
                        Ergebnis.quelle = Bild.Replace(tbxQuelle.Text, "")
                        Ergebnis.ziel = Ziel3.Replace(tbxZielBilder.Text, "")
                        Ergebnis.status = "OK Doppelt"
                        bgwZählen.ReportProgress(0, Ergebnis)
                    Else
                        ' Without cbxDoppelt the source is left in place and reported in yellow.
                        Dim Ergebnis As New StructErgebnis
                        Ergebnis.quelle = Bild.Replace(tbxQuelle.Text, "")
                        Ergebnis.ziel = ziel2.Replace(tbxZielBilder.Text, "")
                        Ergebnis.status = "Datei vorhanden"
                        bgwZählen.ReportProgress(0, Ergebnis)
                    End If
                End If
            Else
                Dim Ergebnis As New StructErgebnis
                Ergebnis.quelle = Bild.Replace(tbxQuelle.Text, "")
                Ergebnis.ziel = ""
                Ergebnis.status = "Datum nicht erkannt"
                bgwZählen.ReportProgress(0, Ergebnis)
            End If
            ' Raised once per photo whatever the outcome, matching DateienZählen's one per .jpg.
            zähler.aktuell += 1
        Catch ex As Exception
            ' Reached from folder creation or copy failures; reported in red and still counted.
            Dim Ergebnis As New StructErgebnis
            Ergebnis.quelle = Bild.Replace(tbxQuelle.Text, "")
            Ergebnis.ziel = ""
            Ergebnis.status = "Fehler"
            bgwZählen.ReportProgress(0, Ergebnis)
            zähler.aktuell += 1
        End Try

    End Sub

    ''' <summary>
    ''' Videos have no metadata read: the date is the earlier of creation and last-write time, and
    ''' the original extension is kept, so clip.MOV written 2020-11-02 08:30:00 becomes
    ''' Ziel\2020\11\2020-11-02_08-30-00.MOV. With cbxLöschen the file is moved instead of copied.
    ''' When the target exists nothing is reported, but aktuell still rises.
    ''' </summary>
    Private Sub KopierenMp4(Video As String, Ziel As String)
        Try
            Dim dateiInfo = New FileInfo(Video)
            Dim date1 = dateiInfo.CreationTime
            Dim date2 = dateiInfo.LastWriteTime
            Dim D As Date
            If date1 < date2 Then
                D = date1
            Else
                D = date2
            End If
            Dim monatsOrdner = Ziel & "\" & D.Year & "\" & D.ToString("MM")
            If Not Directory.Exists(monatsOrdner) Then Directory.CreateDirectory(monatsOrdner)
            Dim ziel2 = monatsOrdner & "\" & D.ToString("yyyy-MM-dd_HH-mm-ss") & dateiInfo.Extension
            If Not File.Exists(ziel2) Then
                If cbxLöschen.Checked Then
                    File.Move(Video, ziel2)
                Else
                    File.Copy(Video, ziel2, False)
                End If

                Dim Ergebnis As New StructErgebnis
                Ergebnis.quelle = Video.Replace(tbxQuelle.Text, "")
                Ergebnis.ziel = ziel2.Replace(tbxZielVideo.Text, "")
                Ergebnis.status = "OK"

                bgwZählen.ReportProgress(0, Ergebnis)
            End If
            zähler.aktuell += 1
        Catch ex As Exception
            Dim Ergebnis As New StructErgebnis
            Ergebnis.quelle = Video.Replace(tbxQuelle.Text, "")
            Ergebnis.ziel = ""
            Ergebnis.status = "Fehler"
            bgwZählen.ReportProgress(0, Ergebnis)
            zähler.aktuell += 1
        End Try
    End Sub

    Private Delegate Sub DelgSetDgv(ByVal dgv As DataGridView, ByVal quelle As String, ByVal ziel As String, ByVal status As String)
    ''' <summary>
    ''' When called off the UI thread it re-invokes itself there through Invoke; otherwise it
    ''' appends a row to dgvStatus, whose columns must be named Quelle, Ziel and Status. The dgv
    ''' argument is only passed along. "Datum nicht erkannt" and "Fehler" both fall to the red case.
    ''' </summary>
    Private Sub SetDGV(ByVal dgv As DataGridView, ByVal quelle As String, ByVal ziel As String, ByVal status As String)
        If Me.InvokeRequired Then
            Dim d As New DelgSetDgv(AddressOf SetDGV)
            Dim args() As Object = {dgv, quelle, ziel, status}
            MyBase.Invoke(d, args)
        Else
            dgvStatus.Rows.Add()
            Dim newZeile = dgvStatus.RowCount - 1
            dgvStatus.Item("Quelle", newZeile).Value = quelle
            dgvStatus.Item("Ziel", newZeile).Value = ziel
            dgvStatus.Item("Status", newZeile).Value = status

            Select Case status
                Case "OK"
                    dgvStatus.Rows(newZeile).DefaultCellStyle = csgrün
                Case "OK Doppelt"
                    dgvStatus.Rows(newZeile).DefaultCellStyle = csgrün
                Case "Datei vorhanden"
                    dgvStatus.Rows(newZeile).DefaultCellStyle = csgelb
                Case Else
                    dgvStatus.Rows(newZeile).DefaultCellStyle = csrot
            End Select
        End If
    End Sub

    Private Delegate Sub DelgBtnEnable(ByVal status As Boolean)
    ''' <summary>
    ''' True means idle: Stop is enabled only while the other buttons and boxes are off.
    ''' </summary>
    Private Sub btnEnable(ByVal status As Boolean)
        If Me.InvokeRequired Then
            Dim d As New DelgBtnEnable(AddressOf btnEnable)
            Dim args() As Object = {status}
            MyBase.Invoke(d, args)
        Else
            btnKopieren.Enabled = status
            btnQuelle.Enabled = status
            btnZiel.Enabled = status
            btnVideo.Enabled = status
            btnStop.Enabled = Not status
            tbxQuelle.Enabled = status
            tbxZielBilder.Enabled = status
            tbxZielVideo.Enabled = status
        End If
    End Sub

    ''' <summary>
    ''' Progress 0 carries a StructErgebnis for a grid row; any other value, which Kopieren sends as
    ''' 1, marks the end of a run.
    ''' </summary>
    Private Sub bgw_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwZählen.ProgressChanged
        If e.ProgressPercentage = 0 Then
            Dim ErgebnisBG As StructErgebnis = CType(e.UserState, StructErgebnis)
            SetDGV(dgvStatus, ErgebnisBG.quelle, ErgebnisBG.ziel, ErgebnisBG.status)
        Else
            btnEnable(True)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and only reads zähler, which both threads write. Maximum is set before
    ''' Value on each tick, and Enabled follows aktiv, so the tick after Kopieren ends shows the
    ''' final figures and then stops the timer.
    ''' </summary>
    Private Sub tmrZähler_Tick(sender As Object, e As EventArgs) Handles tmrZähler.Tick
        pbStatus.Maximum = zähler.gesamt
        pbStatus.Value = zähler.aktuell
        lblStatus.Text = "Bild " & zähler.aktuell.ToString & " von " & zähler.gesamt.ToString & " bearbeitet."
        tmrZähler.Enabled = zähler.aktiv


        Dim tm As TaskbarManager = TaskbarManager.Instance

        ' and set the progress value on the progress bar itself..

        tm.SetProgressValue(zähler.aktuell, zähler.gesamt)

    End Sub

    ''' <summary>
    ''' Must run before sevLock_StartUp in Form1_Load; the three strings are passed to sevLock_Init
    ''' unchanged.
    ''' </summary>
    Public Sub sevLockWEB_Init()
        Dim myProduct As String
        Dim myUser As String
        Dim myKey  As String

        myProduct = "WEB-Service Max Mustermann"    ' this string has to be the same as in your loaderApp !!!!!
        myUser = "Mustermann Max"
        myKey = "YOUR-LICENSE-KEY"

        sevLock_Init(myProduct, myUser, myKey)
    End Sub


    ''' <summary>
    ''' Restores last session's folders and options, then runs the licence checks. Setting
    ''' cbxLöschen.Checked to a saved True raises CheckedChanged, so the delete question also
    ''' appears at start.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        tbxQuelle.Text = My.Settings.QuellOrdner
        tbxZielBilder.Text = My.Settings.ZielOrdner
        tbxZielVideo.Text = My.Settings.ZielOrdnerVideo
        cbxLöschen.Checked = My.Settings.OriginalLöschen
        cbxKeinDatum.Checked = My.Settings.KeinDatum
        cbxDoppelt.Checked = My.Settings.Doppelt

        sevLockWEB_Init()

        ' Keeps its default value unless sevLock_StartUp fails.
        Dim myErrCode As eErrorCode
        If Not sevLock_StartUp(My.Application.Info.AssemblyName) Then myErrCode = sevLock_LastErrorCode()

        ' Title shows the build revision, then either the demo text or the registered user name.
        Me.Text = My.Application.Info.AssemblyName & " B" & My.Application.Info.Version.Revision & "  "
        Try
            If sevLock_GetUserData(eUserData.UserName) Is Nothing Then
                Me.Text &= "Demoversion"
            Else
                Me.Text &= "*** Registert für " & sevLock_GetUserData(eUserData.UserName)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If myErrCode = eErrorCode.ErrorCode_WrongDate Then
            MessageBox.Show("Das Systemdatum wurde verstellt.")
            sevLock_SetExpired(1)
        End If
        ' Matches the limit enforced through counter in KopierenOrdner.
        If sevLock_IsRegistered = 0 Then
            MessageBox.Show("Es werden nur 20 Bilder kopiert.", "Demoversion", MessageBoxButtons.OK)
        End If


    End Sub

    ''' <summary>
    ''' Saves the current options. A running copy only gets the stop signal; the threads are not
    ''' waited for.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.QuellOrdner = tbxQuelle.Text
        My.Settings.ZielOrdner = tbxZielBilder.Text
        My.Settings.ZielOrdnerVideo = tbxZielVideo.Text
        My.Settings.OriginalLöschen = cbxLöschen.Checked
        My.Settings.KeinDatum = cbxKeinDatum.Checked
        My.Settings.Doppelt = cbxDoppelt.Checked

        Try
            If zähler.aktiv Then bgwZählen.CancelAsync()

            tmrZähler.Stop()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub Form1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop

    End Sub

    ''' <summary>
    ''' Disposing the default instance makes the next use of frmRegister create a fresh form.
    ''' </summary>
    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnRegister.Click
        frmRegister.ShowDialog()
        frmRegister.Dispose()
    End Sub

    Private Sub btnHilfe_Click(sender As Object, e As EventArgs) Handles btnHilfe.Click
        frmHilfe.Show()
    End Sub

    ''' <summary>
    ''' Asks only when the box is turned on; answering No unchecks it, which raises this event again
    ''' with Checked False, so the question does not repeat.
    ''' </summary>
    Private Sub cbxLöschen_CheckedChanged(sender As Object, e As EventArgs) Handles cbxLöschen.CheckedChanged
        If cbxLöschen.Checked Then
            Dim dr As DialogResult = MessageBox.Show("Erfolgreich kopierte Quelldateien wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dr = DialogResult.No Then
                cbxLöschen.Checked = False
            End If
        End If
    End Sub

End Class
