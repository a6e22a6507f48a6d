Public Class frmInfo
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Process.Start hands the web address to the system's default browser; the empty Catch means a
    ''' failure to launch leaves the click with no effect and no message.
    ''' </summary>
    Private Sub lblWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWebsite.Click
        Try
            Process.Start("http://www.noprobsoftware.com")
        Catch
            ' Add nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like the website label: it opens a product page in the default browser, and any launch
    ''' error is ignored.
    ''' </summary>
    Private Sub btnFullVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFullVersion.Click
        Try
            Process.Start("http://www.noprobsoftware.com/products/consumer/noprobto-dolist.htm")
        Catch
            'Add nothing
        End Try
    End Sub
End Class
