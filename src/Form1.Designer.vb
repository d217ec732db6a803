<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.fbdQuelle = New System.Windows.Forms.FolderBrowserDialog()
        Me.fbdZiel = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbxQuelle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnQuelle = New System.Windows.Forms.Button()
        Me.btnZiel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tbxZielBilder = New System.Windows.Forms.TextBox()
        Me.btnKopieren = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.tmrZähler = New System.Windows.Forms.Timer(Me.components)
        Me.bgwZählen = New System.ComponentModel.BackgroundWorker()
        Me.pbStatus = New System.Windows.Forms.ProgressBar()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.dgvStatus = New System.Windows.Forms.DataGridView()
        Me.Quelle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ziel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnHilfe = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cbxDoppelt = New System.Windows.Forms.CheckBox()
        Me.cbxLöschen = New System.Windows.Forms.CheckBox()
        Me.tbxZielVideo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnVideo = New System.Windows.Forms.Button()
        Me.fbdVideo = New System.Windows.Forms.FolderBrowserDialog()
        Me.cbxKeinDatum = New System.Windows.Forms.CheckBox()
        CType(Me.dgvStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kopieren von Bildern (JPG) nach Aufnahmedatum"
        '
        'tbxQuelle
        '
        Me.tbxQuelle.Location = New System.Drawing.Point(123, 13)
        Me.tbxQuelle.Name = "tbxQuelle"
        Me.tbxQuelle.Size = New System.Drawing.Size(188, 20)
        Me.tbxQuelle.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Quellordner"
        '
        'btnQuelle
        '
        Me.btnQuelle.Location = New System.Drawing.Point(329, 13)
        Me.btnQuelle.Name = "btnQuelle"
        Me.btnQuelle.Size = New System.Drawing.Size(66, 23)
        Me.btnQuelle.TabIndex = 1
        Me.btnQuelle.Text = "Suchen"
        Me.btnQuelle.UseVisualStyleBackColor = True
        '
        'btnZiel
        '
        Me.btnZiel.Location = New System.Drawing.Point(329, 42)
        Me.btnZiel.Name = "btnZiel"
        Me.btnZiel.Size = New System.Drawing.Size(66, 23)
        Me.btnZiel.TabIndex = 3
        Me.btnZiel.Text = "Suchen"
        Me.btnZiel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Zielordner Bilder"
        '
        'tbxZielBilder
        '
        Me.tbxZielBilder.Location = New System.Drawing.Point(123, 42)
        Me.tbxZielBilder.Name = "tbxZielBilder"
        Me.tbxZielBilder.Size = New System.Drawing.Size(188, 20)
        Me.tbxZielBilder.TabIndex = 2
        '
        'btnKopieren
        '
        Me.btnKopieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKopieren.ForeColor = System.Drawing.Color.Green
        Me.btnKopieren.Location = New System.Drawing.Point(176, 103)
        Me.btnKopieren.Name = "btnKopieren"
        Me.btnKopieren.Size = New System.Drawing.Size(327, 23)
        Me.btnKopieren.TabIndex = 4
        Me.btnKopieren.Text = "Kopieren und Umbenenen aller Bilder im Quellordner"
        Me.btnKopieren.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(231, 214)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(116, 13)
        Me.lblStatus.TabIndex = 9
        Me.lblStatus.Text = "Bild 0 von 0 bearbeitet."
        '
        'tmrZähler
        '
        Me.tmrZähler.Interval = 10
        '
        'bgwZählen
        '
        Me.bgwZählen.WorkerReportsProgress = True
        Me.bgwZählen.WorkerSupportsCancellation = True
        '
        'pbStatus
        '
        Me.pbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbStatus.Location = New System.Drawing.Point(13, 230)
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(583, 23)
        Me.pbStatus.TabIndex = 10
        '
        'btnStop
        '
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.ForeColor = System.Drawing.Color.Red
        Me.btnStop.Location = New System.Drawing.Point(509, 103)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(65, 23)
        Me.btnStop.TabIndex = 5
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'dgvStatus
        '
        Me.dgvStatus.AllowUserToAddRows = False
        Me.dgvStatus.AllowUserToDeleteRows = False
        Me.dgvStatus.AllowUserToResizeRows = False
        Me.dgvStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Quelle, Me.Ziel, Me.Status})
        Me.dgvStatus.Location = New System.Drawing.Point(12, 265)
        Me.dgvStatus.Name = "dgvStatus"
        Me.dgvStatus.ReadOnly = True
        Me.dgvStatus.RowHeadersVisible = False
        Me.dgvStatus.Size = New System.Drawing.Size(583, 369)
        Me.dgvStatus.TabIndex = 12
        '
        'Quelle
        '
        Me.Quelle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Quelle.HeaderText = "Quelle"
        Me.Quelle.Name = "Quelle"
        Me.Quelle.ReadOnly = True
        '
        'Ziel
        '
        Me.Ziel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Ziel.HeaderText = "Ziel"
        Me.Ziel.Name = "Ziel"
        Me.Ziel.ReadOnly = True
        '
        'Status
        '
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.ReadOnly = True
        '
        'btnHilfe
        '
        Me.btnHilfe.Location = New System.Drawing.Point(529, 9)
        Me.btnHilfe.Name = "btnHilfe"
        Me.btnHilfe.Size = New System.Drawing.Size(66, 23)
        Me.btnHilfe.TabIndex = 7
        Me.btnHilfe.Text = "Hilfe"
        Me.btnHilfe.UseVisualStyleBackColor = True
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(437, 9)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(86, 23)
        Me.btnRegister.TabIndex = 6
        Me.btnRegister.Text = "Registrierung"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.Controls.Add(Me.cbxKeinDatum)
        Me.Panel1.Controls.Add(Me.cbxDoppelt)
        Me.Panel1.Controls.Add(Me.cbxLöschen)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.tbxQuelle)
        Me.Panel1.Controls.Add(Me.btnQuelle)
        Me.Panel1.Controls.Add(Me.tbxZielVideo)
        Me.Panel1.Controls.Add(Me.tbxZielBilder)
        Me.Panel1.Controls.Add(Me.btnStop)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.btnVideo)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.btnZiel)
        Me.Panel1.Controls.Add(Me.btnKopieren)
        Me.Panel1.Location = New System.Drawing.Point(12, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(583, 173)
        Me.Panel1.TabIndex = 13
        '
        'cbxDoppelt
        '
        Me.cbxDoppelt.AutoSize = True
        Me.cbxDoppelt.Location = New System.Drawing.Point(10, 153)
        Me.cbxDoppelt.Name = "cbxDoppelt"
        Me.cbxDoppelt.Size = New System.Drawing.Size(301, 17)
        Me.cbxDoppelt.TabIndex = 7
        Me.cbxDoppelt.Text = "Doppelte Dateien behalten (Wichtig bei Serienaufnahmen)"
        Me.cbxDoppelt.UseVisualStyleBackColor = True
        '
        'cbxLöschen
        '
        Me.cbxLöschen.AutoSize = True
        Me.cbxLöschen.Location = New System.Drawing.Point(10, 107)
        Me.cbxLöschen.Name = "cbxLöschen"
        Me.cbxLöschen.Size = New System.Drawing.Size(124, 17)
        Me.cbxLöschen.TabIndex = 6
        Me.cbxLöschen.Text = "Originaldatei löschen"
        Me.cbxLöschen.UseVisualStyleBackColor = True
        '
        'tbxZielVideo
        '
        Me.tbxZielVideo.Location = New System.Drawing.Point(123, 72)
        Me.tbxZielVideo.Name = "tbxZielVideo"
        Me.tbxZielVideo.Size = New System.Drawing.Size(188, 20)
        Me.tbxZielVideo.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Zielordner Videos"
        '
        'btnVideo
        '
        Me.btnVideo.Location = New System.Drawing.Point(329, 72)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(66, 23)
        Me.btnVideo.TabIndex = 3
        Me.btnVideo.Text = "Suchen"
        Me.btnVideo.UseVisualStyleBackColor = True
        '
        'cbxKeinDatum
        '
        Me.cbxKeinDatum.AutoSize = True
        Me.cbxKeinDatum.Location = New System.Drawing.Point(10, 130)
        Me.cbxKeinDatum.Name = "cbxKeinDatum"
        Me.cbxKeinDatum.Size = New System.Drawing.Size(183, 17)
        Me.cbxKeinDatum.TabIndex = 8
        Me.cbxKeinDatum.Text = "Bilder ohne EXIF-Datum kopieren"
        Me.cbxKeinDatum.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 646)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnHilfe)
        Me.Controls.Add(Me.dgvStatus)
        Me.Controls.Add(Me.pbStatus)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(608, 361)
        Me.Name = "Form1"
        Me.Text = "Bilder Kopieren Version 2"
        CType(Me.dgvStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents fbdQuelle As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents fbdZiel As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbxQuelle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnQuelle As System.Windows.Forms.Button
    Friend WithEvents btnZiel As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbxZielBilder As System.Windows.Forms.TextBox
    Friend WithEvents btnKopieren As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tmrZähler As System.Windows.Forms.Timer
    Friend WithEvents bgwZählen As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbStatus As System.Windows.Forms.ProgressBar
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents dgvStatus As System.Windows.Forms.DataGridView
    Friend WithEvents Quelle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ziel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnHilfe As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cbxLöschen As System.Windows.Forms.CheckBox
    Friend WithEvents cbxDoppelt As System.Windows.Forms.CheckBox
    Friend WithEvents tbxZielVideo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnVideo As System.Windows.Forms.Button
    Friend WithEvents fbdVideo As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cbxKeinDatum As System.Windows.Forms.CheckBox

End Class
