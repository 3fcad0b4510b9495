Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' Sends a mail through FormMail to a local listener and checks which lines reached it.
''' </summary>
Public Class MailTests

    ''' <summary>
    ''' A listener on 127.0.0.1:25 that answers one SMTP session and keeps what the client said.
    ''' </summary>
    Private Class ServeurSMTP
        ''' <summary>
        ''' Port 25 is the default port on which FormMail's SmtpClient connects.
        ''' </summary>
        Private ReadOnly ecoute As New TcpListener(IPAddress.Loopback, 25)
        Private ReadOnly fil As Thread
        Friend ReadOnly Dialogue As New Text.StringBuilder

        Sub New()
            ecoute.Start()
            ' The thread runs in the background, so a listener still waiting for a client cannot
            ' keep the test process alive.
            fil = New Thread(AddressOf Sert) With {.IsBackground = True}
            fil.Start()
        End Sub

        Private Sub Sert()
            Try
                ' Only the first client is served; the session ends when that client sends QUIT or
                ' closes the connection.
                Using client As TcpClient = ecoute.AcceptTcpClient(), flux As NetworkStream = client.GetStream(),
                      lecteur As New StreamReader(flux), ecrivain As New StreamWriter(flux) With {.AutoFlush = True, .NewLine = vbCrLf}
                    ecrivain.WriteLine("220 test")
                    Dim donnees As Boolean = False
                    Dim ligne As String = lecteur.ReadLine()
                    While ligne IsNot Nothing
                        Dialogue.AppendLine(ligne)
                        If donnees Then
                            ' Between DATA and a line holding only a dot, lines are message text
                            ' and get no reply; the dot closes the message with 250.
                            If ligne = "." Then
                                donnees = False
                                ecrivain.WriteLine("250 OK")
                            End If
                        ElseIf ligne.StartsWith("DATA") Then
                            donnees = True
                            ecrivain.WriteLine("354 End with .")
                        ElseIf ligne.StartsWith("QUIT") Then
                            ecrivain.WriteLine("221 Bye")
                            Exit While
                        Else
                            ' Any other command, including EHLO and MAIL FROM, gets 250 OK.
                            ecrivain.WriteLine("250 OK")
                        End If
                        ligne = lecteur.ReadLine()
                    End While
                End Using
            Catch ex As SocketException
                ' The listener stopped before any client came.
            End Try
        End Sub

        ''' <summary>
        ''' Stopping the listener makes an AcceptTcpClient that is still waiting throw the
        ''' SocketException caught above; the function then waits up to five seconds for the thread
        ''' and returns every line the client sent.
        ''' </summary>
        Function Arrete() As String
            ecoute.Stop()
            fil.Join(5000)
            Return Dialogue.ToString()
        End Function
    End Class

    Private Shared Function Envoie(ByVal destinataire As String) As String
        ' The listener starts before the click, so it is already accepting when Send connects.
        Dim serveur As New ServeurSMTP()
        Dim mail As FormMail = RENSAREN.My.MyProject.Forms.FormMail
        mail.Show()
        mail.TextBoxFrom.Text = "moi@example.org"
        mail.TextBoxTo.Text = destinataire
        mail.TextBoxSMTP.Text = "127.0.0.1"
        mail.TextBoxObjet.Text = "Configuration"
        mail.TextBoxMessage.Text = "Bonjour"
        Try
            ' Each click must show exactly one message box, either the success message or the
            ' failure message, and FermeMessages closes it.
            Assert.Equal(1, FermeMessages(Sub() mail.ButtonEnvoi.PerformClick()))
        Finally
            ' Close disposes the form, so the next access to the default FormMail builds a new one
            ' with empty fields.
            mail.Close()
        End Try
        Return serveur.Arrete()
    End Function

    <Fact>
    Public Sub EnvoyerRemetLeMessageTapeAuServeur()
        Dim dialogue As String = Envoie("toi@example.org")
        Assert.Contains("MAIL FROM:<moi@example.org>", dialogue)
        Assert.Contains("RCPT TO:<toi@example.org>", dialogue)
        Assert.Contains("Subject: Configuration", dialogue)
        Assert.Contains(Environment.NewLine & "Bonjour" & Environment.NewLine, dialogue)
    End Sub

    <Fact>
    Public Sub SansDestinataireRienNEstEnvoye()
        ' An empty recipient makes Send fail before any line reaches the server, so the transcript
        ' comes back empty.
        Assert.Equal("", Envoie(""))
    End Sub

End Class
