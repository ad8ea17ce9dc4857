' Contact and Email run against the Outlook stand-in in stubs/, whose contacts folder and
' standard output are shared by the whole process, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ContactTests
    ' Empties the contacts folder, saves one contact for each first name, and opens a new session.
    Private Shared Function Open(ParamArray firstNames() As String) As Contact
        ' ContactsCount is fixed when the session opens, so this deletes exactly that many times,
        ' always the first contact, and the shared folder ends empty whatever earlier tests left
        ' in it.
        Dim c As New Contact()
        For i As Integer = 1 To c.ContactsCount
            c.GetFirstContact()
            c.DeleteContact()
        Next
        For Each name As String In firstNames
            c.NewContact()
            c.FirstName = name
            c.SaveContact()
        Next
        ' Disposing and opening a new session makes ContactsCount include the contacts just saved,
        ' and the new session starts on the first of them.
        c.Dispose()
        Return New Contact()
    End Function

    ' Calls GetNextContact the given number of times and gives the first names it selects.
    Private Shared Function Walk(ByVal c As Contact, ByVal steps As Integer) As List(Of String)
        Dim names As New List(Of String)
        For i As Integer = 1 To steps
            c.GetNextContact()
            names.Add(c.FirstName)
        Next
        Return names
    End Function

    ''' <summary>
    ''' Redirects standard output to a StringWriter while action runs and gives back all it wrote;
    ''' Finally restores the previous writer even when action throws, so later output is not
    ''' swallowed.
    ''' </summary>
    Friend Shared Function Output(ByVal action As Action) As String
        Dim writer As New StringWriter()
        Dim original = Console.Out
        Console.SetOut(writer)
        Try
            action()
        Finally
            Console.SetOut(original)
        End Try
        Return writer.ToString()
    End Function

    Private Shared ReadOnly Property Session() As Object
        Get
            ' Late bound: the stub's GetNamespace always gives the one shared NameSpace.Session,
            ' so the LoggedOn flag and the folder seen here are the ones Contact uses.
            Return CreateObject("Outlook.Application").GetNamespace("MAPI")
        End Get
    End Property

    <Fact>
    Public Sub OpenSelectsFirstContactAndDisposeLogsOff()
        Dim c = Open("Ann", "Bob")
        Assert.True(Session.LoggedOn)
        Assert.Equal(2, c.ContactsCount)
        Assert.Equal("Ann", c.FirstName)
        c.Dispose()
        Assert.False(Session.LoggedOn)
    End Sub

    <Fact>
    Public Sub WalkStaysOnLastContact()
        Dim c = Open("Ann", "Bob", "Cy")
        ' From Ann the walk selects Bob and then Cy, and a step past the last contact leaves Cy
        ' selected.
        Assert.Equal({"Bob", "Cy", "Cy"}, Walk(c, 3))
        c.GetFirstContact()
        Assert.Equal("Ann", c.FirstName)
        c.Dispose()
    End Sub

    <Fact>
    Public Sub GetContactSelectsByEntryIDAndKeepsCurrentOnUnknownID()
        Dim c = Open("Ann", "Bob")
        Dim annID = c.EntryID
        c.GetNextContact()
        Assert.True(c.GetContact(annID))
        Assert.Equal("Ann", c.FirstName)
        ' The stub's GetItemFromID throws COMException for an ID it cannot find; the test expects
        ' GetContact to give False instead.
        Assert.False(c.GetContact("unknown"))
        Assert.Equal("Ann", c.FirstName)
        c.Dispose()
    End Sub

    <Fact>
    Public Sub NewContactJoinsFolderOnSave()
        Dim c = Open("Ann")
        c.NewContact()
        c.FirstName = "Bob"
        c.Email1Address = "bob@example.org"
        ' Still 1, because the stub's Items.Add only builds the item, which joins the folder list
        ' on its first Save.
        Assert.Equal(1, New Contact().ContactsCount)
        c.SaveContact()
        Dim other As New Contact()
        Assert.Equal(2, other.ContactsCount)
        other.GetNextContact()
        Assert.Equal("bob@example.org", other.Email1Address)
        c.Dispose()
    End Sub

    <Fact>
    Public Sub FieldsReadBackFromTheItem()
        Dim c = Open("Ann")
        c.HomeAddressCity = "Lyon"
        c.Sensitivity = "2"
        c.SaveContact()
        Dim other As New Contact()
        Assert.Equal("Lyon", other.HomeAddressCity)
        ' The stub leaves an unset field as Nothing, yet the test expects an empty string from
        ' LastName.
        Assert.Equal("", other.LastName)
        Assert.Equal("2", other.Sensitivity)
        ' Items is one-based in the stub, so Items(1) is the first saved contact, Ann.
        Dim item = Session.GetDefaultFolder(10).Items(1)
        Assert.Equal(CStr(item.EntryID), other.EntryID)
        Assert.Equal(CDate(item.CreationTime), other.CreationTime)
        Assert.Equal(CDate(item.LastModificationTime), other.LastModificationTime)
        ' Saving after creation moves LastModificationTime to a later DateTime.Now than
        ' CreationTime.
        Assert.NotEqual(other.CreationTime, other.LastModificationTime)
        Assert.Equal(CStr(item.OutlookVersion), other.Version)
        c.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteContactTakesItOutOfTheFolderAndTheWalkGoesOn()
        Dim c = Open("Ann", "Bob", "Cy")
        Dim annID = c.EntryID
        c.DeleteContact()
        Dim other As New Contact()
        Assert.Equal(2, other.ContactsCount)
        Assert.Equal("Bob", other.FirstName)
        Assert.False(other.GetContact(annID))
        ' The walk goes on from the deleted contact without skipping or running past the end.
        Assert.Equal({"Bob", "Cy", "Cy"}, Walk(c, 3))
        c.Dispose()
    End Sub

    <Fact>
    Public Sub ShowContactsWritesTheFolder()
        Dim c = Open("Ann", "Bob")
        Dim shown = Output(AddressOf c.ShowContacts)
        Assert.Contains("Ann", shown)
        Assert.Contains("Bob", shown)
        c.Dispose()
    End Sub
End Class
