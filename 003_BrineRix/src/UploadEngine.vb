' Sends problem reports as SMTP mail and checks address syntax. sendmail first fetches the page at
' OSweb as a reachability test. It then builds a message with the application version, the OS text
' and the problem description, and sends it with the account read from appSettings. Any failure
' along the way returns False instead of throwing. IsValidEmailFormat applies the same MailAddress
' parsing that sendmail uses for the sender.
#Region "Imports"
Imports System.Data.SQLite
Imports System.Collections.Generic
Imports System.Net.Mail
Imports System.IO
Imports System.Net
Imports System.Management
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO.Compression
#End Region
''' <summary>
''' Important Engine Update FILE
''' </summary>
''' <remarks></remarks>
Public Class UploadEngine

    Public OSweb As String = "http://www.dictionary-site.example/"
    Public SmtpHost As String = "smtp.gmail.com"
    Public SmtpPort As Integer = 587
    ' The report account comes from the program's settings (appSettings), not from the binary.
    Protected uUploadMail As String = System.Configuration.ConfigurationManager.AppSettings("ReportMail")
    ''' <summary>
    ''' Both settings are read once, when an instance is created. A missing key leaves the field
    ''' Nothing.
    ''' </summary>
    Protected uUploadMailpw As String = System.Configuration.ConfigurationManager.AppSettings("ReportMailPassword")


    ''' <summary>
    ''' Send Eamil Fuction
    ''' </summary>
    ''' <param name="email"></param>
    ''' <param name="nos"></param>
    ''' <param name="Problem"></param>
    ''' <param name="appOs"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function sendmail(ByVal email As String, ByVal nos As String, ByVal Problem As String, ByVal appOs As String) As Boolean

        Dim request As System.Net.WebRequest
        Dim response As System.Net.WebResponse
        Dim uri As New System.Uri(OSweb)
        request = System.Net.WebRequest.Create(uri)
        response = Nothing
        Dim SmtpServer As SmtpClient = Nothing
        Dim logmessage As New MailMessage()

        Try
            ' The page is fetched only to see whether the site answers. If GetResponse throws, the
            ' Catch returns False before any mail is built.
            response = request.GetResponse()
            response.Close()
            request = Nothing
            ' The version is built from the four parts of the assembly version, for example
            ' 1.2.0.5.
            Dim version As String = String.Format("{0}.{1}.{2}.{3}",
            My.Application.Info.Version.Major,
            My.Application.Info.Version.Minor,
            My.Application.Info.Version.Build,
            My.Application.Info.Version.Revision)

            Dim Amessage As String = appOs & " - Problem -------------" & vbNewLine
            Amessage = Amessage & "Version :" & version & vbNewLine
            Amessage = Amessage & "OS :" & nos & vbNewLine
            Amessage = Amessage & "Problem is :" & Problem & vbNewLine
            Amessage = Amessage & "------------" & appOs & vbNewLine


            ' Now() is joined in the current culture's date format, so each subject carries its
            ' send time.
            Dim AtextSubject As String = appOs & " - Problem " & Now()

            logmessage.Subject = AtextSubject
            logmessage.To.Add("developer@dictionary-site.example")
            logmessage.CC.Add(uUploadMail)
            ' An address that MailAddress cannot parse throws FormatException here, and the Catch
            ' turns that into False.
            logmessage.From = New MailAddress(email)
            logmessage.Body = Amessage

            SmtpServer = New SmtpClient(SmtpHost)
            SmtpServer.EnableSsl = True

            SmtpServer.Credentials = New System.Net.NetworkCredential(uUploadMail, uUploadMailpw)
            ' Port 587 with EnableSsl uses STARTTLS.
            SmtpServer.Port = SmtpPort
            SmtpServer.Send(logmessage)
            Return True
        Catch ex As Exception
            If response IsNot Nothing Then response.Close()
            request = Nothing
            Return False
        Finally
            ' This runs on success and failure alike. SmtpServer is still Nothing if the failure
            ' came before it was created.
            If SmtpServer IsNot Nothing Then SmtpServer.Dispose()
            logmessage.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Vildate Email Fuction
    ''' </summary>
    ''' <param name="s"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsValidEmailFormat(
                ByVal s As String) As Boolean
        Try
            ' Only the parsing matters, and the object is discarded. Nothing or an empty string
            ' also throws, so both give False.
            Dim address = New System.Net.Mail.MailAddress(s)
            Return True
        Catch
            Return False
        End Try

    End Function
End Class
