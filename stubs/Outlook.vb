' A stand-in for Outlook's automation objects, not Outlook itself: it holds only the members that
' Contact and Email call. There is no window: Display writes to standard output. The contacts
' folder lives in memory for the life of the process and starts empty.

<ProgId("Outlook.Application")>
Public Class Application
    Public Function GetNamespace(ByVal type As String) As Object
        Return [NameSpace].Session
    End Function

    Public Function CreateItem(ByVal itemType As Integer) As Object
        ' 0 is olMailItem, the only type the callers create here.
        Return New MailItem()
    End Function
End Class

Public Class [NameSpace]
    ' One running Outlook has one session and one default contacts folder.
    Friend Shared ReadOnly Session As New [NameSpace]()
    Private ReadOnly contacts As New MAPIFolder()
    Public LoggedOn As Boolean

    ''' <summary>
    ''' All four arguments are ignored and no profile is opened: the stub only sets LoggedOn, while
    ''' Outlook logs on with the given profile.
    ''' </summary>
    Public Sub Logon(ByVal profile As String, ByVal password As String, ByVal showDialog As Boolean, ByVal newSession As Boolean)
        LoggedOn = True
    End Sub

    Public Sub Logoff()
        LoggedOn = False
    End Sub

    Public Function GetDefaultFolder(ByVal folderType As Integer) As Object
        ' 10 is olFolderContacts, the only folder the callers ask for.
        Return contacts
    End Function

    Public Function GetItemFromID(ByVal entryID As String, ByVal storeID As String) As Object
        If storeID = contacts.StoreID Then
            For Each item As ContactItem In contacts.Items.List
                If item.EntryID = entryID Then Return item
            Next
        End If
        Throw New COMException("The item could not be found: " & entryID)
    End Function
End Class

Public Class MAPIFolder
    Public ReadOnly Items As New Items()
    Public ReadOnly StoreID As String = Guid.NewGuid().ToString("N").ToUpper()

    Public Sub Display()
        For Each item As ContactItem In Items.List
            Console.WriteLine("{0} {1} <{2}>", item.FirstName, item.LastName, item.Email1Address)
        Next
    End Sub
End Class

Public Class Items
    Friend ReadOnly List As New List(Of ContactItem)

    Public ReadOnly Property Count() As Integer
        Get
            Return List.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As Object
        Get
            Return List(index - 1)
        End Get
    End Property

    Public Function GetFirst() As Object
        Return If(List.Count = 0, Nothing, List(0))
    End Function

    Public Function Add(ByVal itemType As Integer) As Object
        ' 2 is olContactItem. The item joins the folder on its first Save.
        Return New ContactItem(Me)
    End Function
End Class

Public Class ContactItem
    Private ReadOnly folder As Items
    ''' <summary>
    ''' These fields start as Nothing here, whereas Outlook gives an empty string for a text
    ''' property that was never set.
    ''' </summary>
    Public AssistantTelephoneNumber, Body, Business2TelephoneNumber, BusinessAddress, BusinessAddressCity,
        BusinessAddressCountry, BusinessAddressPostalCode, BusinessAddressPostOfficeBox, BusinessAddressState,
        BusinessAddressStreet, BusinessFaxNumber, BusinessHomePage, BusinessTelephoneNumber, CallbackTelephoneNumber,
        CarTelephoneNumber, CompanyMainTelephoneNumber, CompanyName, Email1Address, Email1AddressType,
        Email1DisplayName, Email2Address, Email2AddressType, Email2DisplayName, Email3Address, Email3AddressType,
        Email3DisplayName, FileAs, FirstName, FTPSite, Home2TelephoneNumber, HomeAddress, HomeAddressCity,
        HomeAddressCountry, HomeAddressPostalCode, HomeAddressPostOfficeBox, HomeAddressState, HomeAddressStreet,
        HomeFaxNumber, HomeTelephoneNumber, IMAddress, ISDNNumber, InternetFreeBusyAddress, LastName, MiddleName,
        MobileTelephoneNumber, NetMeetingAlias, NetMeetingServer, NickName, OtherAddress, OtherAddressCity,
        OtherAddressCountry, OtherAddressPostalCode, OtherAddressPostOfficeBox, OtherAddressState, OtherAddressStreet,
        OtherFaxNumber, OtherTelephoneNumber, PagerNumber, PersonalHomePage, PrimaryTelephoneNumber,
        RadioTelephoneNumber, Suffix, TelexNumber, TTYTDDTelephoneNumber, Title, WebPage As String
    ' The number of an olSensitivity value: 0 normal, 1 personal, 2 private, 3 confidential.
    Public Sensitivity As Integer
    Public ReadOnly CreationTime As DateTime = DateTime.Now
    ''' <summary>
    ''' This gives the stub assembly's version, not the running Outlook's version as Outlook does.
    ''' </summary>
    Public ReadOnly OutlookVersion As String = GetType(ContactItem).Assembly.GetName().Version.ToString()
    Private id As String
    Private modified As DateTime = CreationTime

    Friend Sub New(ByVal folder As Items)
        Me.folder = folder
    End Sub

    Public ReadOnly Property EntryID() As String
        Get
            Return id
        End Get
    End Property

    Public ReadOnly Property LastModificationTime() As DateTime
        Get
            Return modified
        End Get
    End Property

    Public Sub Save()
        If id Is Nothing Then
            id = Guid.NewGuid().ToString("N").ToUpper()
            folder.List.Add(Me)
        End If
        modified = DateTime.Now
    End Sub

    ''' <summary>
    ''' The item is removed outright, whereas Outlook moves a deleted contact to the Deleted Items
    ''' folder.
    ''' </summary>
    Public Sub Delete()
        folder.List.Remove(Me)
    End Sub
End Class

Public Class MailItem
    Public [To], CC, BCC, Subject, Body As String
    Public ReadOnly Attachments As New Attachments()

    ''' <summary>
    ''' modal is ignored and nothing blocks, whereas Outlook with True waits until the window is
    ''' closed.
    ''' </summary>
    Public Sub Display(ByVal modal As Boolean)
        Console.WriteLine("To: " & [To])
        Console.WriteLine("CC: " & CC)
        Console.WriteLine("BCC: " & BCC)
        Console.WriteLine("Subject: " & Subject)
        Console.WriteLine(Body)
        Console.WriteLine("Attachments: " & String.Join(", ", Attachments.Names))
    End Sub
End Class

Public Class Attachments
    Friend ReadOnly Names As New List(Of String)

    Public Sub Add(ByVal source As String)
        If Not File.Exists(source) Then Throw New FileNotFoundException("Cannot attach a file that does not exist.", source)
        Names.Add(Path.GetFileName(source))
    End Sub
End Class
