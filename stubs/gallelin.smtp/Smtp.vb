' Stand-in for the gallelin.smtp mail library, which no registry serves. It has the members the
' service calls and hands the sending to System.Net.Mail; the images named in the HTML body by
' their local path travel as inline parts.
Imports System.Collections
Imports System.IO
Imports System.Net
Imports System.Net.Mail

Namespace gallelin.smtp

    Public Class SmtpConfig
        Public Host As String = ""
        Public Username As String = ""
        Public Password As String = ""
        ''' <summary>Seconds.</summary>
        Public Timeout As Integer = 30
        Public Logging As Boolean = False
    End Class

    Public Class Email
        Public Address As String

        Public Sub New(ByVal strAddress As String)
            Address = strAddress
        End Sub
    End Class

    ''' <summary>An image file that the HTML body shows by its path.</summary>
    Public Class Image
        Public Path As String

        Public Sub New(ByVal strPath As String)
            Path = strPath
        End Sub
    End Class

    Public Class Message
        Public Enum MailPriority
            Normal
            High
        End Enum

        Public HTMLBody As Boolean = False
        Public From As Email
        Public [To] As New ArrayList
        Public Images As New ArrayList
        Public Priority As MailPriority = MailPriority.Normal
        Public Subject As String = ""
        Public Body As String = ""
    End Class

    Public Class Smtp
        Public Config As New SmtpConfig
        Public Message As New Message

        ''' <summary>Sends the message; any failure comes back as an ApplicationException.</summary>
        Public Function SendMail() As Boolean
            Try
                Using mail As New MailMessage()
                    mail.From = New MailAddress(Message.From.Address)
                    For Each recipient As Email In Message.To
                        mail.To.Add(recipient.Address)
                    Next
                    mail.Subject = Message.Subject
                    mail.Priority = If(Message.Priority = Message.MailPriority.High, Net.Mail.MailPriority.High, Net.Mail.MailPriority.Normal)
                    If Message.HTMLBody Then
                        Dim strBody As String = Message.Body
                        Dim lstImages As New List(Of LinkedResource)
                        For Each img As Image In Message.Images
                            If File.Exists(img.Path) Then
                                Dim strContentId As String = "image" & lstImages.Count
                                Dim resImage As New LinkedResource(New MemoryStream(File.ReadAllBytes(img.Path)), "image/" & IO.Path.GetExtension(img.Path).TrimStart("."c).ToLowerInvariant())
                                resImage.ContentId = strContentId
                                lstImages.Add(resImage)
                                strBody = strBody.Replace(img.Path, "cid:" & strContentId)
                            End If
                        Next
                        Dim viewHtml As AlternateView = AlternateView.CreateAlternateViewFromString(strBody, Nothing, "text/html")
                        For Each resImage As LinkedResource In lstImages
                            viewHtml.LinkedResources.Add(resImage)
                        Next
                        ' A text part beside the HTML view keeps the inline images with it.
                        mail.Body = "This report is HTML."
                        mail.AlternateViews.Add(viewHtml)
                    Else
                        mail.Body = Message.Body
                    End If

                    Using client As New SmtpClient(Config.Host)
                        client.Timeout = Config.Timeout * 1000
                        If Config.Username <> "" Then
                            client.Credentials = New NetworkCredential(Config.Username, Config.Password)
                        End If
                        client.Send(mail)
                    End Using
                End Using
                Return True
            Catch ex As Exception
                Throw New ApplicationException(ex.Message, ex)
            End Try
        End Function
    End Class

End Namespace
