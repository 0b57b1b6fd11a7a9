Namespace GTA_DIC_7spanish
Public Class Form4
    ''' <summary>
    ''' Reports connectivity by requesting a fixed web address: True only when GetResponse returns,
    ''' after which the response is closed; any exception during the request yields False.
    ''' </summary>
    Public Function isconnectionavailable() As Boolean
        Dim objUrl As New System.Uri("http://www.google.com")
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            objResp = objWebReq.GetResponse
            objResp.Close()
            objResp = Nothing
            Return True
        Catch ex As Exception
            objResp = Nothing
            objWebReq = Nothing
            Return False
        End Try
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form5.Show()
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The connectivity probe runs first, so the FTP check is only attempted when the web
        ' request succeeded.
        If isconnectionavailable() Then
            Try
                Dim updatech1 As New Net.WebClient()
                ' The FTP login is read from the UpdateUser and UpdatePassword application
                ' settings.
                updatech1.Credentials = New System.Net.NetworkCredential(System.Configuration.ConfigurationManager.AppSettings("UpdateUser"), System.Configuration.ConfigurationManager.AppSettings("UpdatePassword"))
                RichTextBox3.Text = updatech1.DownloadString("ftp://updates.example/public_html/update/newversion.txt")
                ' RichTextBox1 ends up holding the same text as the freshly downloaded
                ' RichTextBox3 either way.
                If RichTextBox3.Text = RichTextBox1.Text Then
                Else
                    RichTextBox1.Text = RichTextBox3.Text
                End If
                ' This is an exact string comparison, so any extra whitespace or line break in the
                ' downloaded file counts as a newer version.
                If RichTextBox3.Text = version.Text Then
                    MsgBox("DIC Editor esta actualizado.", , "Update Status")
                Else
                    MsgBox("Una nueva versión ha sido detectad. Sera bajado automaticamente.", , "Update found.")
                    ' The download starts by navigating the embedded browser to the address held
                    ' in downloadme.
                    WebBrowser1.Navigate(downloadme.Text)
                End If
            Catch ex As Exception
                ' Failures from the FTP request or the browser navigation land here.
                MsgBox("No se pudo buscar actualizaciónes nuevas. " & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error.")
            End Try
        Else
            MsgBox("No se pudo encontrar actualizaciónes nuevas ya que no se detecto una conexión de internet.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error.")
        End If
    End Sub
End Class
End Namespace
