Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers every message box with its first button (OK, Ja) and keeps its text; confirms the
''' folder dialogs with OK; runs an action on a form of the given type once it is shown.
''' </summary>
Friend Class Meldungen
    Implements IDisposable

    Public ReadOnly Texte As New List(Of String)
    Public Ordnerdialoge As Integer
    Private ReadOnly erledigt As New HashSet(Of Form)
    Private ReadOnly aktionen As New Dictionary(Of Type, Action(Of Form))
    Private WithEvents uhr As New Timer With {.Interval = 50}

    Public Sub New()
        uhr.Start()
    End Sub

    Public Sub Bei(Of T As Form)(aktion As Action(Of T))
        aktionen(GetType(T)) = Sub(f) aktion(CType(f, T))
    End Sub

    Private Sub uhr_Tick(sender As Object, e As EventArgs) Handles uhr.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse Not erledigt.Add(f) Then Continue For
            Dim art = f.GetType()
            If art.Name = "MessageBoxForm" Then
                SyncLock Texte
                    Texte.Add(CStr(art.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                End SyncLock
                Dim knopf = CType(art.GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())(0)
                f.BeginInvoke(New Action(AddressOf knopf.PerformClick))
            ElseIf art.Name = "DialogForm" Then
                Ordnerdialoge += 1
                f.BeginInvoke(New Action(AddressOf Alle(f).OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick))
            ElseIf aktionen.ContainsKey(art) Then
                f.BeginInvoke(aktionen(art), f)
            End If
        Next
    End Sub

    Private Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    Public Function Enthält(text As String) As Boolean
        SyncLock Texte
            Return Texte.Any(Function(t) t.StartsWith(text))
        End SyncLock
    End Function

    ''' <summary>Lets the forms work until the condition holds, 30 seconds at most.</summary>
    Public Sub WartenBis(bedingung As Func(Of Boolean))
        Dim ende = Now.AddSeconds(30)
        While Not bedingung() AndAlso Now < ende
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.True(bedingung(), "timed out; messages: " & String.Join(" | ", Texte))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        uhr.Dispose()
    End Sub
End Class

Friend Module TestHilfe

    ''' <summary>A JPEG holding only an Exif FNumber and DateTimeOriginal (yyyy:MM:dd HH:mm:ss), or no Exif.</summary>
    Public Function Jpeg(Optional datum As String = Nothing) As Byte()
        Dim hex = "FFD8"
        If datum IsNot Nothing Then
            ' APP1 with a TIFF header, IFD0 pointing to the Exif IFD, and there FNumber (2.8) and
            ' DateTimeOriginal, as a camera writes them.
            hex &= "FFE1005C457869660000" & "49492A0008000000" &
                "0100" & "6987040001000000" & "1A00000000000000" &
                "0200" & "9D820500010000004C000000" & "0390020014000000" & "3800000000000000" &
                String.Concat(Text.Encoding.ASCII.GetBytes(datum).Select(Function(b) b.ToString("X2"))) & "00" &
                "1C0000000A000000"
        End If
        hex &= "FFD9"
        Return Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
    End Function
End Module

''' <summary>
''' Each test gets its own folder, which also takes the licence stand-in's file, and settings
''' pointing at its source and targets.
''' </summary>
Public MustInherit Class MitOrdnern
    Implements IDisposable

    Protected ReadOnly ordner As String = Path.Combine(Path.GetTempPath(), "bk-test-" & Guid.NewGuid().ToString("N"))
    Protected ReadOnly quelle As String = Path.Combine(ordner, "quelle")
    Protected ReadOnly ziel As String = Path.Combine(ordner, "ziel")
    Protected ReadOnly zielVideo As String = Path.Combine(ordner, "videos")
    Protected Shared ReadOnly konfiguration As String = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")

    Protected Sub New()
        Directory.CreateDirectory(quelle)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ordner)
        With Bilder_Kopieren_Version_2.My.MySettings.Default
            .QuellOrdner = quelle
            .ZielOrdner = ziel
            .ZielOrdnerVideo = zielVideo
            .OriginalLöschen = False
            .KeinDatum = False
            .Doppelt = False
        End With
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", konfiguration)
        Directory.Delete(ordner, True)
    End Sub
End Class
