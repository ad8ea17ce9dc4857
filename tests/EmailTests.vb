''' <summary>
''' Checks Email against the stub's MailItem, whose Display writes each header, the body and the
''' attachment names to standard output. The tests capture what Show prints with ContactTests.Output
''' and search it. An empty file name must add nothing, so the output ends with the temporary file's
''' name alone.
''' </summary>
Public Class EmailTests
    <Fact>
    Public Sub ShowDisplaysTheComposedMail()
        Dim mail As New Email()
        mail.Recipient = "ann@example.org"
        mail.CC = "bob@example.org"
        mail.BCC = "cy@example.org"
        mail.Subject = "Minutes"
        mail.Body = "See you on Monday."
        Dim shown = ContactTests.Output(AddressOf mail.Show)
        mail.Close()
        Assert.Contains("To: ann@example.org", shown)
        Assert.Contains("CC: bob@example.org", shown)
        Assert.Contains("BCC: cy@example.org", shown)
        Assert.Contains("Subject: Minutes", shown)
        Assert.Contains("See you on Monday.", shown)
    End Sub

    <Fact>
    Public Sub AttachFileAttachesAndSkipsEmptyName()
        Dim file = Path.GetTempFileName()
        Dim mail As New Email()
        mail.AttachFile(file)
        mail.AttachFile("")
        Dim shown = ContactTests.Output(AddressOf mail.Show)
        IO.File.Delete(file)
        Assert.EndsWith("Attachments: " & Path.GetFileName(file) & Environment.NewLine, shown)
    End Sub
End Class
