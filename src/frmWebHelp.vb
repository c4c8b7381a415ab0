''' <summary>
''' Dialog hosting a WebBrowser that, on load, requests a help page whose query string carries the
''' trimmed callsign from stGenData.sCall. Navigate normalises the address before loading it.
''' </summary>
Public Class frmWebHelp

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmWebHelp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Keeps script errors on the remote page from raising dialogs over the help window.
        webBrowser.ScriptErrorsSuppressed = True
        Dim myAddress As String

        ' To get an updated content from a website:
        myAddress = "http://help.contest-helper.example/contest_assist_help.php?callsign=" & Trim(stGenData.sCall)
        Navigate(myAddress)

    End Sub

    Private Sub Navigate(ByVal address As String)
        ' An empty address or about:blank leaves the browser where it is.
        If String.IsNullOrEmpty(address) Then Return
        If address.Equals("about:blank") Then Return
        If Not address.StartsWith("http://") And _
                Not address.StartsWith("https://") Then
            address = "http://" & address
        End If
        ' The Uri constructor throws UriFormatException on a malformed address; catching it means
        ' no page loads and no error is shown.
        Try
            webBrowser.Navigate(New Uri(address))
        Catch e As System.UriFormatException
            Return
        End Try
    End Sub

    Private Sub webBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webBrowser.DocumentCompleted

    End Sub
End Class
