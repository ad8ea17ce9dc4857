' Runs each job of Contact and Email once, on values it sets itself.
Module Program
    Sub Main()
        Dim contacts As New Contact()
        Console.WriteLine("Opened the contacts folder: {0} contacts", contacts.ContactsCount)

        contacts.NewContact()
        contacts.FirstName = "Ann"
        contacts.LastName = "Lee"
        contacts.Email1Address = "ann.lee@example.org"
        contacts.SaveContact()
        ' The EntryID is read straight after SaveContact, because the stub gives an item its ID on
        ' its first Save, and before NewContact moves on to Bob.
        Dim annID = contacts.EntryID
        contacts.NewContact()
        contacts.FirstName = "Bob"
        contacts.LastName = "Hart"
        contacts.Email1Address = "bob.hart@example.org"
        contacts.SaveContact()
        Console.WriteLine("Saved Ann ({0}) and Bob ({1})", annID, contacts.EntryID)

        ' ContactsCount is taken when a session opens, so a new session walks the new contacts.
        contacts.Dispose()
        contacts = New Contact()
        Console.WriteLine("Reopened: {0} contacts", contacts.ContactsCount)
        contacts.GetFirstContact()
        Console.WriteLine("First: {0} {1}", contacts.FirstName, contacts.LastName)
        contacts.GetNextContact()
        Console.WriteLine("Next: {0} {1}", contacts.FirstName, contacts.LastName)

        ' GetContact gives True when the ID is found and selects that contact, so FirstName prints
        ' Ann; the tests show that an unknown ID gives False and keeps the current contact.
        Console.WriteLine("GetContact(Ann's EntryID): {0}, {1}", contacts.GetContact(annID), contacts.FirstName)
        contacts.MobileTelephoneNumber = "+33 6 12 34 56 78"
        contacts.SaveContact()
        ' SaveContact stamps the stub item with the current time, so LastModificationTime now
        ' differs from the item's creation time.
        Console.WriteLine("Saved Ann's mobile: {0}, modified {1}", contacts.MobileTelephoneNumber, contacts.LastModificationTime)

        contacts.GetNextContact()
        Console.WriteLine("Deleting {0}", contacts.FirstName)
        contacts.DeleteContact()
        Console.WriteLine("Showing the contacts folder:")
        contacts.ShowContacts()
        contacts.Dispose()

        ' The file is written first because the stub's Attachments.Add throws
        ' FileNotFoundException for a path that does not exist.
        Dim file = Path.Combine(Path.GetTempPath(), "minutes.txt")
        IO.File.WriteAllText(file, "Minutes of Monday's meeting")
        Dim mail As New Email()
        mail.Recipient = "ann.lee@example.org"
        mail.CC = "bob.hart@example.org"
        mail.BCC = "archive@example.org"
        mail.Subject = "Minutes"
        mail.Body = "Please find the minutes attached."
        mail.AttachFile(file)
        Console.WriteLine("Showing the email:")
        mail.Show()
        mail.Close()
    End Sub
End Module
