' Stand-in for the MailBee mail library (MailBee.Mime): a mail message that loads, builds and saves MIME files through MimeKit.
Imports System.Text.RegularExpressions

Namespace MailBee.Mime

    Public Enum MailPriority
        None = 0
        Highest = 1
        High = 2
        Normal = 3
        Low = 4
        Lowest = 5
    End Enum

    Public Enum VirtualMappingType
        NonVirtual = 0
        None = 0
        StaticScript = 1
        DynamicScript = 2
    End Enum

    Public Enum MessageFolderBehavior
        None = 0
        CreateOnly = 1
        CreateAlways = 2
        DoNotCreate = 3
        ' Another name for CreateOnly: the folder is made when missing.
        AppendBasePriorityNotAbsolute = 1
    End Enum

    <Flags>
    Public Enum ImportRelatedFilesOptions
        None = 0
        Delete = 1
        ImportFromUris = 2
        ' Also accepted: files are imported once each and local paths are taken as given.
        SkipExistingFiles = 4
        EnableHtmlUrls = 8
        DetectFromFileName = 16
    End Enum

    ''' <summary>One mailbox: "Display Name &lt;address&gt;".</summary>
    Public Class EmailAddress
        Public Property Email As String = ""
        Public Property DisplayName As String = ""

        Public Sub New()
        End Sub

        Public Sub New(email As String, displayName As String)
            Me.Email = If(email, "")
            Me.DisplayName = If(displayName, "")
        End Sub

        Public Property AsString As String
            Get
                If DisplayName = "" Then Return Email
                Return DisplayName & " <" & Email & ">"
            End Get
            Set(value As String)
                Dim list = EmailAddressCollection.ParseList(value)
                If list.Count > 0 Then
                    Email = list(0).Email
                    DisplayName = list(0).DisplayName
                Else
                    Email = Trim(If(value, ""))
                    DisplayName = ""
                End If
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return AsString
        End Function
    End Class

    Public Class EmailAddressCollection
        Inherits System.Collections.ObjectModel.Collection(Of EmailAddress)

        ''' <summary>Adds every address of a comma separated list such as "Joe Smith&lt;joe@x.org&gt;, ann@y.org".</summary>
        Public Sub AddFromString(addresses As String)
            For Each a In ParseList(addresses)
                Add(a)
            Next
        End Sub

        Public Property AsString As String
            Get
                Dim parts As New List(Of String)
                For Each a In Me
                    parts.Add(a.AsString)
                Next
                Return String.Join(", ", parts)
            End Get
            Set(value As String)
                Clear()
                AddFromString(value)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return AsString
        End Function

        Friend Shared Function ParseList(text As String) As List(Of EmailAddress)
            Dim result As New List(Of EmailAddress)
            If String.IsNullOrWhiteSpace(text) Then Return result
            Dim parsed As MimeKit.InternetAddressList = Nothing
            If MimeKit.InternetAddressList.TryParse(text, parsed) Then
                For Each m In parsed.Mailboxes
                    result.Add(New EmailAddress(m.Address, m.Name))
                Next
            Else
                For Each part In text.Split(","c)
                    Dim m = Regex.Match(part, "^\s*(.*?)\s*<\s*([^>]*)\s*>\s*$")
                    If m.Success Then
                        result.Add(New EmailAddress(m.Groups(2).Value, m.Groups(1).Value.Trim(""""c)))
                    ElseIf part.Trim() <> "" Then
                        result.Add(New EmailAddress(part.Trim(), ""))
                    End If
                Next
            End If
            Return result
        End Function

        Friend Sub FromMime(list As MimeKit.InternetAddressList)
            Clear()
            For Each m In list.Mailboxes
                Add(New EmailAddress(m.Address, m.Name))
            Next
        End Sub

        Friend Sub ToMime(list As MimeKit.InternetAddressList)
            For Each a In Me
                list.Add(New MimeKit.MailboxAddress(a.DisplayName, a.Email))
            Next
        End Sub
    End Class

    ''' <summary>A file carried by the message: an attachment, or with a ContentID an inline (related) file of the HTML body.</summary>
    Public Class Attachment
        Public Property Filename As String = ""
        Public Property ContentID As String = ""
        Public Property ContentType As String = "application/octet-stream"
        Public Property IsInline As Boolean
        Public Property Data As Byte()

        Public Function Save(path As String, overwrite As Boolean) As Boolean
            If File.Exists(path) AndAlso Not overwrite Then Return False
            File.WriteAllBytes(path, Data)
            Return True
        End Function
    End Class

    Public Class AttachmentCollection
        Inherits System.Collections.ObjectModel.Collection(Of Attachment)

        ''' <summary>Attaches a file from disk.</summary>
        Public Overloads Sub Add(path As String)
            Add(New Attachment With {.Filename = IO.Path.GetFileName(path), .Data = File.ReadAllBytes(path),
                                     .ContentType = MimeKit.MimeTypes.GetMimeType(path)})
        End Sub

        ''' <summary>Removes the attachments with this file name (the name as attached, without its folder).</summary>
        Public Overloads Sub Remove(fileName As String)
            For i As Integer = Count - 1 To 0 Step -1
                If String.Equals(Me(i).Filename, IO.Path.GetFileName(fileName), StringComparison.OrdinalIgnoreCase) Then RemoveAt(i)
            Next
        End Sub
    End Class

    Public Class MessageParserConfig
        Public Property WorkingFolder As String = ""
    End Class

    Public Class MessageBuilderConfig
        Public Property RelatedFilesFolder As String = ""
    End Class

    Public Class MailMessage
        Public Property Subject As String = ""
        Public Property From As New EmailAddress
        Public ReadOnly Property [To] As New EmailAddressCollection
        Public ReadOnly Property Cc As New EmailAddressCollection
        Public ReadOnly Property Bcc As New EmailAddressCollection
        Public Property BodyHtmlText As String = ""
        Public Property BodyPlainText As String = ""
        Public ReadOnly Property Attachments As New AttachmentCollection
        Public Property Importance As MailPriority = MailPriority.Normal
        ''' <summary>Where a read notification goes (Disposition-Notification-To).</summary>
        Public Property ConfirmRead As String = ""
        ''' <summary>Where a receipt notification goes (Return-Receipt-To).</summary>
        Public Property ConfirmReceipt As String = ""
        Public ReadOnly Property Parser As New MessageParserConfig
        Public ReadOnly Property Builder As New MessageBuilderConfig

        Private Shared ReadOnly SrcPattern As New Regex("(?<pre>\b(?:src|background)\s*=\s*)(?<q>[""']?)(?<v>[^""'\s>]+)\k<q>", RegexOptions.IgnoreCase)

        ''' <summary>Reads a MIME file (as written by SaveMessage or any mail program).</summary>
        Public Function LoadMessage(path As String) As Boolean
            Dim m = MimeKit.MimeMessage.Load(path)
            Subject = If(m.Subject, "")
            Dim f = m.From.Mailboxes.FirstOrDefault()
            From = If(f Is Nothing, New EmailAddress, New EmailAddress(f.Address, f.Name))
            [To].FromMime(m.To)
            Cc.FromMime(m.Cc)
            Bcc.FromMime(m.Bcc)
            BodyHtmlText = If(m.HtmlBody, "")
            BodyPlainText = If(m.TextBody, "")
            ConfirmRead = If(m.Headers("Disposition-Notification-To"), "")
            ConfirmReceipt = If(m.Headers("Return-Receipt-To"), "")
            Importance = ReadPriority(m)
            Attachments.Clear()
            Dim html = m.HtmlBody
            For Each part In m.BodyParts.OfType(Of MimeKit.MimePart)()
                If TypeOf part Is MimeKit.TextPart AndAlso Not part.IsAttachment AndAlso String.IsNullOrEmpty(part.ContentId) Then Continue For
                Dim ms As New MemoryStream
                part.Content.DecodeTo(ms)
                Dim a As New Attachment With {.Data = ms.ToArray(), .ContentID = If(part.ContentId, ""),
                                              .ContentType = part.ContentType.MimeType, .IsInline = Not part.IsAttachment AndAlso Not String.IsNullOrEmpty(part.ContentId)}
                a.Filename = If(part.FileName, "")
                If a.Filename = "" Then
                    Dim ext As String = Nothing
                    MimeKit.MimeTypes.TryGetExtension(a.ContentType, ext)
                    a.Filename = SafeName(If(a.ContentID <> "", a.ContentID, "attachment")) & If(ext, "")
                End If
                Attachments.Add(a)
            Next
            Return True
        End Function

        Private Shared Function ReadPriority(m As MimeKit.MimeMessage) As MailPriority
            Dim x = m.Headers("X-Priority")
            If Not String.IsNullOrEmpty(x) AndAlso Char.IsDigit(x.Trim()(0)) Then
                Dim v = CInt(Val(x.Trim().Substring(0, 1)))
                If v >= MailPriority.Highest AndAlso v <= MailPriority.Lowest Then Return CType(v, MailPriority)
            End If
            Select Case LCase(If(m.Headers("Importance"), ""))
                Case "high" : Return MailPriority.Highest
                Case "low" : Return MailPriority.Low
            End Select
            Return MailPriority.Normal
        End Function

        Private Shared Function SafeName(s As String) As String
            For Each c In IO.Path.GetInvalidFileNameChars()
                s = s.Replace(c, "_"c)
            Next
            Return s.Replace("@", "_")
        End Function

        ''' <summary>Builds the message as MIME: multipart/alternative text and HTML, the inline files related to the HTML, then the attachments.</summary>
        Friend Function ToMime() As MimeKit.MimeMessage
            Dim m As New MimeKit.MimeMessage
            If From.Email <> "" Then m.From.Add(New MimeKit.MailboxAddress(From.DisplayName, From.Email))
            [To].ToMime(m.To)
            Cc.ToMime(m.Cc)
            Bcc.ToMime(m.Bcc)
            m.Subject = Subject
            If Importance <> MailPriority.None Then m.Headers.Add("X-Priority", CInt(Importance).ToString())
            If ConfirmRead <> "" Then m.Headers.Add("Disposition-Notification-To", ConfirmRead)
            If ConfirmReceipt <> "" Then m.Headers.Add("Return-Receipt-To", ConfirmReceipt)
            Dim b As New MimeKit.BodyBuilder
            If BodyHtmlText <> "" Then b.HtmlBody = BodyHtmlText
            b.TextBody = If(BodyPlainText <> "", BodyPlainText, If(BodyHtmlText <> "", HtmlToText(BodyHtmlText), ""))
            For Each a In Attachments
                Dim ct = MimeKit.ContentType.Parse(a.ContentType)
                If a.IsInline Then
                    Dim r = b.LinkedResources.Add(a.Filename, a.Data, ct)
                    r.ContentId = a.ContentID
                Else
                    b.Attachments.Add(a.Filename, a.Data, ct)
                End If
            Next
            m.Body = b.ToMessageBody()
            Return m
        End Function

        Public Function SaveMessage(path As String) As Boolean
            ToMime().WriteTo(path)
            Return True
        End Function

        ''' <summary>Saves the inline files into folder and returns the HTML body pointing at them by file name.</summary>
        Public Function GetHtmlAndSaveRelatedFiles(folder As String, mapping As VirtualMappingType, behavior As MessageFolderBehavior) As String
            If folder = "" Then folder = Parser.WorkingFolder
            If behavior <> MessageFolderBehavior.DoNotCreate Then Directory.CreateDirectory(folder)
            Dim html = BodyHtmlText
            If html = "" Then html = "<html><body>" & Net.WebUtility.HtmlEncode(BodyPlainText).Replace(vbCrLf, vbLf).Replace(vbLf, "<br>" & vbCrLf) & "</body></html>"
            For Each a In Attachments
                If a.ContentID = "" Then Continue For
                a.Save(IO.Path.Combine(folder, a.Filename), True)
                html = Regex.Replace(html, "cid:" & Regex.Escape(a.ContentID), a.Filename.Replace("$", "$$"), RegexOptions.IgnoreCase)
            Next
            Return html
        End Function

        ''' <summary>Writes the HTML body to path and its inline files beside it.</summary>
        Public Function SaveHtmlAndRelatedFiles(path As String) As Boolean
            Dim folder = IO.Path.GetDirectoryName(IO.Path.GetFullPath(path))
            File.WriteAllText(path, GetHtmlAndSaveRelatedFiles(folder, VirtualMappingType.NonVirtual, MessageFolderBehavior.CreateOnly))
            Return True
        End Function

        ''' <summary>Embeds the local files that the HTML body names (found as given or in Builder.RelatedFilesFolder) as inline files, pointing the HTML at them by Content-ID.</summary>
        Public Function ImportRelatedFiles(options As ImportRelatedFilesOptions) As Boolean
            Dim seen As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            BodyHtmlText = SrcPattern.Replace(BodyHtmlText,
                Function(mt As Match)
                    Dim v = Net.WebUtility.HtmlDecode(mt.Groups("v").Value)
                    If Regex.IsMatch(v, "^(cid|data|https?|mailto):", RegexOptions.IgnoreCase) Then Return mt.Value
                    If v.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then v = New Uri(v).LocalPath
                    Dim p = v
                    If Not IO.Path.IsPathRooted(p) AndAlso Builder.RelatedFilesFolder <> "" Then p = IO.Path.Combine(Builder.RelatedFilesFolder, p)
                    If Not File.Exists(p) Then Return mt.Value
                    Dim cid As String = Nothing
                    If Not seen.TryGetValue(p, cid) Then
                        cid = MimeKit.Utils.MimeUtils.GenerateMessageId()
                        seen(p) = cid
                        Attachments.Add(New Attachment With {.Filename = IO.Path.GetFileName(p), .Data = File.ReadAllBytes(p), .ContentID = cid,
                                                             .IsInline = True, .ContentType = MimeKit.MimeTypes.GetMimeType(p)})
                    End If
                    Return mt.Groups("pre").Value & """cid:" & cid & """"
                End Function)
            Return True
        End Function

        ''' <summary>Plain text of an HTML body: line breaks for br, p, div, tr and li; tags dropped; entities decoded.</summary>
        Public Shared Function HtmlToText(html As String) As String
            Dim s = Regex.Replace(html, "<(head|style|script)\b.*?</\1\s*>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            s = Regex.Replace(s, "\r?\n", " ")
            s = Regex.Replace(s, "<br\s*/?>|</(p|div|tr|li|h[1-6])\s*>", vbCrLf, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "</td\s*>", vbTab, RegexOptions.IgnoreCase)
            s = Regex.Replace(s, "<[^>]*>", "")
            Return Net.WebUtility.HtmlDecode(s).Trim()
        End Function
    End Class

End Namespace
