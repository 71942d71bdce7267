' Stand-in for SendFileTo.MAPI, the wrapper of the Windows mail client's MAPI. Instead of opening
' the mail client, SendMailPopup writes the message with its attachments as an .eml file into
' the outbox folder named by the environment variable CALDARIO_OUTBOX (the temporary folder's
' "outbox" otherwise), where a mail program can open it.
Namespace Global.SendFileTo

    Public Class MAPI
        Private m_Attachments As New List(Of String)

        Public Function AddAttachment(ByVal strAttachFileName As String) As Boolean
            m_Attachments.Add(strAttachFileName)
            Return True
        End Function

        Public Function SendMailPopup(ByVal strSubject As String, ByVal strBody As String) As Integer
            Dim sOutbox As String = Environment.GetEnvironmentVariable("CALDARIO_OUTBOX")
            If sOutbox = "" Then sOutbox = IO.Path.Combine(IO.Path.GetTempPath(), "outbox")
            IO.Directory.CreateDirectory(sOutbox)

            Dim sBoundary As String = "----=_Caldario_" & Guid.NewGuid().ToString("N")
            Dim sb As New Text.StringBuilder
            sb.Append("Date: " & DateTime.Now.ToString("r") & vbCrLf)
            sb.Append("Subject: " & strSubject & vbCrLf)
            sb.Append("X-Unsent: 1" & vbCrLf)
            sb.Append("MIME-Version: 1.0" & vbCrLf)
            sb.Append("Content-Type: multipart/mixed; boundary=""" & sBoundary & """" & vbCrLf & vbCrLf)
            sb.Append("--" & sBoundary & vbCrLf & "Content-Type: text/plain; charset=utf-8" & vbCrLf & vbCrLf)
            sb.Append(strBody & vbCrLf)
            For Each sFile As String In m_Attachments
                Dim sName As String = sFile.Substring(sFile.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
                sb.Append("--" & sBoundary & vbCrLf)
                sb.Append("Content-Type: application/octet-stream; name=""" & sName & """" & vbCrLf)
                sb.Append("Content-Transfer-Encoding: base64" & vbCrLf)
                sb.Append("Content-Disposition: attachment; filename=""" & sName & """" & vbCrLf & vbCrLf)
                sb.Append(Convert.ToBase64String(IO.File.ReadAllBytes(sFile), Base64FormattingOptions.InsertLineBreaks) & vbCrLf)
            Next
            sb.Append("--" & sBoundary & "--" & vbCrLf)

            IO.File.WriteAllText(IO.Path.Combine(sOutbox, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".eml"), sb.ToString())
            Return 0
        End Function
    End Class
End Namespace
