''' <summary>
''' Form that, when loaded, shows hilfe.html from the application's startup folder in its embedded
''' browser.
''' </summary>
Public Class frmHilfe

    Private Sub frmHilfe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Url = New Uri(Application.StartupPath + "\hilfe.html")
        WebBrowser1.Update()

    End Sub
End Class
