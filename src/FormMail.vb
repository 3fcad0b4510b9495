Public Class FormMail

    Private Sub FormMail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        MakeToolTipMail()
    End Sub

    ''' <summary>
    ''' Sends one mail from the fields through the SMTP server of TextBoxSMTP, on its default port 25.
    ''' </summary>
    Private Sub ButtonEnvoi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEnvoi.Click
        Try
            Using smtp As New Net.Mail.SmtpClient(TextBoxSMTP.Text)
                smtp.Send(TextBoxFrom.Text, TextBoxTo.Text, TextBoxObjet.Text, TextBoxMessage.Text)
            End Using
            MessageBox.Show(My.Resources.MsgMailSent)
        Catch ex As Exception
            MessageBox.Show(My.Resources.MsgMailFail & ex.Message)
        End Try
    End Sub

End Class
