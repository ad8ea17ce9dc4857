' Wraps one Outlook session, opened through COM with late binding, and exposes a single current
' contact item through plain properties. The constructor logs on to the MAPI namespace and caches
' the default folder's Items collection, StoreID and count. It then loads the first item, so
' properties can be read straight away. GetFirstContact, GetNextContact, GetContact and NewContact
' choose which item the field contact holds, and every property, SaveContact and DeleteContact act
' on that item. A walk uses the 1-based index currentContact, bounded by ContactsCount, and
' DeleteContact adjusts both so the walk continues past a deleted item. Dispose logs off and drops
' the references, after which calls that reach the session or the item fail.
Option Explicit On
Imports System.Reflection

Public Class Contact
	Private app As Object
	''' <summary>
	''' The MAPI namespace from the constructor, still needed after construction by GetContact,
	''' ShowContacts and Dispose.
	''' </summary>
	Private ns As Object
	Private exp As Object
	''' <summary>
	''' The item that all property accessors, SaveContact and DeleteContact work on.
	''' GetFirstContact, GetNextContact, GetContact and NewContact replace it.
	''' </summary>
	Private contact As Object
	''' <summary>
	''' The Items collection of the default folder, fetched once in the constructor. Its positions
	''' start at 1, which is why the walk begins at 1 rather than 0.
	''' </summary>
	Private contacts As Object
	''' <summary>
	''' The 1-based position of the walk in contacts. Only GetFirstContact, GetNextContact and
	''' DeleteContact change it, so GetContact and NewContact leave the walk where it was.
	''' </summary>
	Private currentContact As Integer

	''' <summary>
	''' Passed with an entry ID to GetItemFromID so that the lookup targets the store holding the
	''' default folder.
	''' </summary>
	Private storeID As Object

	Private nullObject As Object = Missing.Value

	''' <summary>
	''' Taken once in the constructor. NewContact and SaveContact do not change it, DeleteContact
	''' lowers it by one when it deletes the item the walk is on, and it is a public field that
	''' callers can overwrite, which moves the bound GetNextContact stops at.
	''' </summary>
	Public ContactsCount As Integer

	''' <summary>
	''' Each instance performs its own logon and folder fetch. Construction throws if the Outlook
	''' object cannot be created or the folder cannot be read.
	''' </summary>
	Public Sub New()
		MyBase.New()

		' CreateObject attaches to or starts Outlook by its ProgID. All later calls on these
		' Object fields are late bound, so a misspelled member fails only at run time.
		app = CreateObject("Outlook.Application")
		ns = app.GetNamespace("MAPI")
		' With empty profile and password and both flags False, no logon dialog is shown and no
		' new session is requested.
		ns.Logon("", "", False, False)
		' The folder chosen by the argument 10 is fetched twice, once for its Items and once for
		' its StoreID, so both fields refer to the same folder.
		contacts = ns.GetDefaultFolder(10).Items
		storeID = ns.GetDefaultFolder(10).StoreID
		ContactsCount = contacts.Count

		' Loads a current item so properties work right after New. With an empty folder, GetFirst
		' yields Nothing, and property reads fail until GetContact or NewContact sets an item.
		GetFirstContact()
	End Sub

	Public Sub Dispose()
		' Logoff has to run before ns is cleared, because the call needs the namespace. Clearing
		' the fields then releases this object's references to the COM objects.
		ns.Logoff()
		contact = Nothing
		contacts = Nothing
		app = Nothing
		ns = Nothing
	End Sub
#Region "Contact Property Accessors"

	''' <summary>
	''' Lets a caller jump straight to a known item by its EntryID without walking. It returns True
	''' when the lookup succeeds.
	''' </summary>
	Public Function GetContact(ByVal entryID As String) As Boolean
		Try
			' Looks the item up by entry ID within the store named by storeID, not by position, so
			' currentContact is untouched and a later GetNextContact resumes the old walk.
			contact = ns.GetItemFromID(entryID, storeID)
			Return True
		Catch ex As System.Exception
			' Any failure, such as an unknown or malformed ID, returns False and keeps the
			' previous current item, because the assignment never took place.
			Return False
		End Try
	End Function

	Public Sub GetFirstContact()
		Try
			' GetFirst restarts the collection at its first item, and the index is reset to match,
			' so the next GetNextContact reads position 2.
			contact = contacts.GetFirst()
			currentContact = 1

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	Public Sub GetNextContact()
		Try
			' Stops at the bound instead of wrapping. With ContactsCount 3 and the walk at 1,
			' successive calls read 2, then 3, then 3 again, so no exception or flag marks the
			' end. Item then reads by position: with an empty folder the bound is 0, the index
			' stays 1, and the read throws and is rethrown.
			If currentContact < ContactsCount Then
				currentContact = currentContact + 1
			End If

			' Get the contact
			contact = contacts.Item(currentContact)
		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	Public Sub NewContact()
		' The new item becomes current but reaches the store only through SaveContact.
		' currentContact and ContactsCount are not changed, so the walk's bound does not grow to
		' include it.
		contact = contacts.Add(2)
	End Sub

	Public Sub DeleteContact()
		Try
			' When the current contact is the item the walk is on, the items after it move down
			' by one, so the walk and its bound step back with them and GetNextContact goes on to
			' the item that followed. The current contact still refers to the deleted item
			' afterwards. Select another one with GetFirstContact, GetNextContact or GetContact
			' before reading properties again.
			If currentContact <= ContactsCount AndAlso contact.EntryID = contacts.Item(currentContact).EntryID Then
				' Example: with ContactsCount 3 and the walk on position 2, deleting that item
				' sets the index to 1 and the bound to 2. The next GetNextContact reads position
				' 2, which now holds what was item 3. Deleting at position 1 drops the index to 0,
				' and the next call reads 1.
				currentContact = currentContact - 1
				ContactsCount = ContactsCount - 1
			End If
			contact.Delete()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	Public Sub SaveContact()
		Try
			' Setters change only the in-memory item. This call writes those changes, or a
			' NewContact item, to the store.
			contact.Save()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	Public Sub ShowContacts()
		Try
			' Opens the same default folder in an Outlook window. It does not change the current
			' item or the walk.
			ns.GetDefaultFolder(10).Display()

		Catch ex As System.Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Getters built on IIf turn Nothing into an empty string. Because IIf evaluates both of its
	''' arguments, each get reads the item property twice. Setters write straight to the current
	''' item and need SaveContact to persist.
	''' </summary>
	Public Property AssistantTelephoneNumber() As String
		Get
			Return IIf(contact.AssistantTelephoneNumber Is Nothing, "", contact.AssistantTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.AssistantTelephoneNumber = Value
		End Set
	End Property

	Public Property Body() As String
		Get
			Return IIf(contact.Body Is Nothing, "", contact.Body)
		End Get
		Set(ByVal Value As String)
			contact.Body = Value
		End Set
	End Property
	Public Property Business2TelephoneNumber() As String
		Get
			Return IIf(contact.Business2TelephoneNumber Is Nothing, "", contact.Business2TelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.Business2TelephoneNumber = Value
		End Set
	End Property
	Public Property BusinessAddress() As String
		Get
			Return IIf(contact.BusinessAddress Is Nothing, "", contact.BusinessAddress)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddress = Value
		End Set
	End Property
	Public Property BusinessAddressCity() As String
		Get
			Return IIf(contact.BusinessAddressCity Is Nothing, "", contact.BusinessAddressCity)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressCity = Value
		End Set
	End Property
	Public Property BusinessAddressCountry() As String
		Get
			Return IIf(contact.BusinessAddressCountry Is Nothing, "", contact.BusinessAddressCountry)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressCountry = Value
		End Set
	End Property
	Public Property BusinessAddressPostalCode() As String
		Get
			Return IIf(contact.BusinessAddressPostalCode Is Nothing, "", contact.BusinessAddressPostalCode)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressPostalCode = Value
		End Set
	End Property
	Public Property BusinessAddressPostOfficeBox() As String
		Get
			Return IIf(contact.BusinessAddressPostOfficeBox Is Nothing, "", contact.BusinessAddressPostOfficeBox)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressPostOfficeBox = Value
		End Set
	End Property
	Public Property BusinessAddressState() As String
		Get
			Return IIf(contact.BusinessAddressState Is Nothing, "", contact.BusinessAddressState)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressState = Value
		End Set
	End Property
	Public Property BusinessAddressStreet() As String
		Get
			Return IIf(contact.BusinessAddressStreet Is Nothing, "", contact.BusinessAddressStreet)
		End Get
		Set(ByVal Value As String)
			contact.BusinessAddressStreet = Value
		End Set
	End Property
	Public Property BusinessFaxNumber() As String
		Get
			Return IIf(contact.BusinessFaxNumber Is Nothing, "", contact.BusinessFaxNumber)
		End Get
		Set(ByVal Value As String)
			contact.BusinessFaxNumber = Value
		End Set
	End Property
	Public Property BusinessHomePage() As String
		Get
			Return IIf(contact.BusinessHomePage Is Nothing, "", contact.BusinessHomePage)
		End Get
		Set(ByVal Value As String)
			contact.BusinessHomePage = Value
		End Set
	End Property

	Public Property BusinessTelephoneNumber() As String
		Get
			Return IIf(contact.BusinessTelephoneNumber Is Nothing, "", contact.BusinessTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.BusinessTelephoneNumber = Value
		End Set
	End Property

	Public Property CallbackTelephoneNumber() As String
		Get
			Return IIf(contact.CallbackTelephoneNumber Is Nothing, "", contact.CallbackTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.CallbackTelephoneNumber = Value
		End Set
	End Property

	Public Property CarTelephoneNumber() As String
		Get
			Return IIf(contact.CarTelephoneNumber Is Nothing, "", contact.CarTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.CarTelephoneNumber = Value
		End Set
	End Property

	Public Property CompanyMainTelephoneNumber() As String
		Get
			Return IIf(contact.CompanyMainTelephoneNumber Is Nothing, "", contact.CompanyMainTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.CompanyMainTelephoneNumber = Value
		End Set
	End Property

	Public Property CompanyName() As String
		Get
			Return IIf(contact.CompanyName Is Nothing, "", contact.CompanyName)
		End Get
		Set(ByVal Value As String)
			contact.CompanyName = Value
		End Set
	End Property

	''' <summary>
	''' Returned without a Nothing check. The late-bound value is converted to DateTime on return.
	''' </summary>
	Public ReadOnly Property CreationTime() As DateTime
		Get
			Return contact.CreationTime
		End Get
	End Property

	''' <summary>
	''' Email1 to Email3 each come as a triple of address, address type and display name, and this
	''' code reads and writes each one independently on the current item.
	''' </summary>
	Public Property Email1Address() As String
		Get
			Return IIf(contact.Email1Address Is Nothing, "", contact.Email1Address)
		End Get
		Set(ByVal Value As String)
			contact.Email1Address = Value
		End Set
	End Property

	Public Property Email1AddressType() As String
		Get
			Return IIf(contact.Email1AddressType Is Nothing, "", contact.Email1AddressType)
		End Get
		Set(ByVal Value As String)
			contact.Email1AddressType = Value
		End Set
	End Property

	Public Property Email1DisplayName() As String
		Get
			Return IIf(contact.Email1DisplayName Is Nothing, "", contact.Email1DisplayName)
		End Get
		Set(ByVal Value As String)
			contact.Email1DisplayName = Value
		End Set
	End Property
	Public Property Email2Address() As String
		Get
			Return IIf(contact.Email2Address Is Nothing, "", contact.Email2Address)
		End Get
		Set(ByVal Value As String)
			contact.Email2Address = Value
		End Set
	End Property

	Public Property Email2AddressType() As String
		Get
			Return IIf(contact.Email2AddressType Is Nothing, "", contact.Email2AddressType)
		End Get
		Set(ByVal Value As String)
			contact.Email2AddressType = Value
		End Set
	End Property

	Public Property Email2DisplayName() As String
		Get
			Return IIf(contact.Email2DisplayName Is Nothing, "", contact.Email2DisplayName)
		End Get
		Set(ByVal Value As String)
			contact.Email2DisplayName = Value
		End Set
	End Property
	Public Property Email3Address() As String
		Get
			Return IIf(contact.Email3Address Is Nothing, "", contact.Email3Address)
		End Get
		Set(ByVal Value As String)
			contact.Email3Address = Value
		End Set
	End Property

	Public Property Email3AddressType() As String
		Get
			Return IIf(contact.Email3AddressType Is Nothing, "", contact.Email3AddressType)
		End Get
		Set(ByVal Value As String)
			contact.Email3AddressType = Value
		End Set
	End Property

	Public Property Email3DisplayName() As String
		Get
			Return IIf(contact.Email3DisplayName Is Nothing, "", contact.Email3DisplayName)
		End Get
		Set(ByVal Value As String)
			contact.Email3DisplayName = Value
		End Set
	End Property


	''' <summary>
	''' The value GetContact accepts to select this same item again later. It is read without the
	''' Nothing-to-empty mapping the editable strings use.
	''' </summary>
	Public ReadOnly Property EntryID() As String
		Get
			Return contact.EntryID
		End Get
	End Property

	Public Property FileAs() As String
		Get
			Return IIf(contact.FileAs Is Nothing, "", contact.FileAs)
		End Get
		Set(ByVal Value As String)
			contact.FileAs = Value
		End Set
	End Property
	Public Property FirstName() As String
		Get
			Return IIf(contact.FirstName Is Nothing, "", contact.FirstName)
		End Get
		Set(ByVal Value As String)
			contact.FirstName = Value
		End Set
	End Property
	Public Property FTPSite() As String
		Get
			Return IIf(contact.FTPSite Is Nothing, "", contact.FTPSite)
		End Get
		Set(ByVal Value As String)
			contact.FTPSite = Value
		End Set
	End Property

	Public Property Home2TelephoneNumber() As String
		Get
			Return IIf(contact.Home2TelephoneNumber Is Nothing, "", contact.Home2TelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.Home2TelephoneNumber = Value
		End Set
	End Property

	''' <summary>
	''' The combined address and its City, Country, PostalCode, PostOfficeBox, State and Street
	''' parts are separate properties here, and setting one in this code writes only that property.
	''' </summary>
	Public Property HomeAddress() As String
		Get
			Return IIf(contact.HomeAddress Is Nothing, "", contact.HomeAddress)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddress = Value
		End Set
	End Property

	Public Property HomeAddressCity() As String
		Get
			Return IIf(contact.HomeAddressCity Is Nothing, "", contact.HomeAddressCity)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressCity = Value
		End Set
	End Property

	Public Property HomeAddressCountry() As String
		Get
			Return IIf(contact.HomeAddressCountry Is Nothing, "", contact.HomeAddressCountry)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressCountry = Value
		End Set
	End Property

	Public Property HomeAddressPostalCode() As String
		Get
			Return IIf(contact.HomeAddressPostalCode Is Nothing, "", contact.HomeAddressPostalCode)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressPostalCode = Value
		End Set
	End Property

	Public Property HomeAddressPostOfficeBox() As String
		Get
			Return IIf(contact.HomeAddressPostOfficeBox Is Nothing, "", contact.HomeAddressPostOfficeBox)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressPostOfficeBox = Value
		End Set
	End Property

	Public Property HomeAddressState() As String
		Get
			Return IIf(contact.HomeAddressState Is Nothing, "", contact.HomeAddressState)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressState = Value
		End Set
	End Property

	Public Property HomeAddressStreet() As String
		Get
			Return IIf(contact.HomeAddressStreet Is Nothing, "", contact.HomeAddressStreet)
		End Get
		Set(ByVal Value As String)
			contact.HomeAddressStreet = Value
		End Set
	End Property

	Public Property HomeFaxNumber() As String
		Get
			Return IIf(contact.HomeFaxNumber Is Nothing, "", contact.HomeFaxNumber)
		End Get
		Set(ByVal Value As String)
			contact.HomeFaxNumber = Value
		End Set
	End Property

	Public Property HomeTelephoneNumber() As String
		Get
			Return IIf(contact.HomeTelephoneNumber Is Nothing, "", contact.HomeTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.HomeTelephoneNumber = Value
		End Set
	End Property

	Public Property IMAddress() As String
		Get
			Return IIf(contact.IMAddress Is Nothing, "", contact.IMAddress)
		End Get
		Set(ByVal Value As String)
			contact.IMAddress = Value
		End Set
	End Property

	Public Property ISDNNumber() As String
		Get
			Return IIf(contact.ISDNNumber Is Nothing, "", contact.ISDNNumber)
		End Get
		Set(ByVal Value As String)
			contact.ISDNNumber = Value
		End Set
	End Property

	Public Property InternetFreeBusyAddress() As String
		Get
			Return IIf(contact.InternetFreeBusyAddress Is Nothing, "", contact.InternetFreeBusyAddress)
		End Get
		Set(ByVal Value As String)
			contact.InternetFreeBusyAddress = Value
		End Set
	End Property

	''' <summary>
	''' Like CreationTime, this is read-only, has no Nothing check, and is converted from the
	''' late-bound value to DateTime.
	''' </summary>
	Public ReadOnly Property LastModificationTime() As DateTime
		Get
			Return contact.LastModificationTime
		End Get
	End Property

	Public Property LastName() As String
		Get
			Return IIf(contact.LastName Is Nothing, "", contact.LastName)
		End Get
		Set(ByVal Value As String)
			contact.LastName = Value
		End Set
	End Property

	Public Property MiddleName() As String
		Get
			Return IIf(contact.MiddleName Is Nothing, "", contact.MiddleName)
		End Get
		Set(ByVal Value As String)
			contact.MiddleName = Value
		End Set
	End Property

	Public Property MobileTelephoneNumber() As String
		Get
			Return IIf(contact.MobileTelephoneNumber Is Nothing, "", contact.MobileTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.MobileTelephoneNumber = Value
		End Set
	End Property

	Public Property NetMeetingAlias() As String
		Get
			Return IIf(contact.NetMeetingAlias Is Nothing, "", contact.NetMeetingAlias)
		End Get
		Set(ByVal Value As String)
			contact.NetMeetingAlias = Value
		End Set
	End Property

	Public Property NetMeetingServer() As String
		Get
			Return IIf(contact.NetMeetingServer Is Nothing, "", contact.NetMeetingServer)
		End Get
		Set(ByVal Value As String)
			contact.NetMeetingServer = Value
		End Set
	End Property

	Public Property NickName() As String
		Get
			Return IIf(contact.NickName Is Nothing, "", contact.NickName)
		End Get
		Set(ByVal Value As String)
			contact.NickName = Value
		End Set
	End Property

	Public Property OtherAddress() As String
		Get
			Return IIf(contact.OtherAddress Is Nothing, "", contact.OtherAddress)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddress = Value
		End Set
	End Property

	Public Property OtherAddressCity() As String
		Get
			Return IIf(contact.OtherAddressCity Is Nothing, "", contact.OtherAddressCity)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressCity = Value
		End Set
	End Property

	Public Property OtherAddressCountry() As String
		Get
			Return IIf(contact.OtherAddressCountry Is Nothing, "", contact.OtherAddressCountry)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressCountry = Value
		End Set
	End Property

	Public Property OtherAddressPostalCode() As String
		Get
			Return IIf(contact.OtherAddressPostalCode Is Nothing, "", contact.OtherAddressPostalCode)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressPostalCode = Value
		End Set
	End Property

	Public Property OtherAddressPostOfficeBox() As String
		Get
			Return IIf(contact.OtherAddressPostOfficeBox Is Nothing, "", contact.OtherAddressPostOfficeBox)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressPostOfficeBox = Value
		End Set
	End Property

	Public Property OtherAddressState() As String
		Get
			Return IIf(contact.OtherAddressState Is Nothing, "", contact.OtherAddressState)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressState = Value
		End Set
	End Property

	Public Property OtherAddressStreet() As String
		Get
			Return IIf(contact.OtherAddressStreet Is Nothing, "", contact.OtherAddressStreet)
		End Get
		Set(ByVal Value As String)
			contact.OtherAddressStreet = Value
		End Set
	End Property

	Public Property OtherFaxNumber() As String
		Get
			Return IIf(contact.OtherFaxNumber Is Nothing, "", contact.OtherFaxNumber)
		End Get
		Set(ByVal Value As String)
			contact.OtherFaxNumber = Value
		End Set
	End Property

	Public Property OtherTelephoneNumber() As String
		Get
			Return IIf(contact.OtherTelephoneNumber Is Nothing, "", contact.OtherTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.OtherTelephoneNumber = Value
		End Set
	End Property

	Public Property PagerNumber() As String
		Get
			Return IIf(contact.PagerNumber Is Nothing, "", contact.PagerNumber)
		End Get
		Set(ByVal Value As String)
			contact.PagerNumber = Value
		End Set
	End Property

	Public Property PersonalHomePage() As String
		Get
			Return IIf(contact.PersonalHomePage Is Nothing, "", contact.PersonalHomePage)
		End Get
		Set(ByVal Value As String)
			contact.PersonalHomePage = Value
		End Set
	End Property

	Public Property PrimaryTelephoneNumber() As String
		Get
			Return IIf(contact.PrimaryTelephoneNumber Is Nothing, "", contact.PrimaryTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.PrimaryTelephoneNumber = Value
		End Set
	End Property

	Public Property RadioTelephoneNumber() As String
		Get
			Return IIf(contact.RadioTelephoneNumber Is Nothing, "", contact.RadioTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.RadioTelephoneNumber = Value
		End Set
	End Property

	''' <summary>
	''' Unlike the other string properties, this getter has no Nothing check and returns the
	''' late-bound value converted to String.
	''' </summary>
	Public Property Sensitivity() As String
		Get
			' Can be olConfidential, olNormal, olPersonal or olPrivate
			Return contact.Sensitivity
		End Get
		Set(ByVal Value As String)
			' The String argument is converted by late binding to whatever type the item's
			' property accepts.
			contact.Sensitivity = Value
		End Set
	End Property

	Public Property Suffix() As String
		Get
			Return IIf(contact.Suffix Is Nothing, "", contact.Suffix)
		End Get
		Set(ByVal Value As String)
			contact.Suffix = Value
		End Set
	End Property

	Public Property TelexNumber() As String
		Get
			Return IIf(contact.TelexNumber Is Nothing, "", contact.TelexNumber)
		End Get
		Set(ByVal Value As String)
			contact.TelexNumber = Value
		End Set
	End Property

	Public Property TTYTDDTelephoneNumber() As String
		Get
			Return IIf(contact.TTYTDDTelephoneNumber Is Nothing, "", contact.TTYTDDTelephoneNumber)
		End Get
		Set(ByVal Value As String)
			contact.TTYTDDTelephoneNumber = Value
		End Set
	End Property

	Public Property Title() As String
		Get
			Return IIf(contact.Title Is Nothing, "", contact.Title)
		End Get
		Set(ByVal Value As String)
			contact.Title = Value
		End Set
	End Property

	''' <summary>
	''' Reads the item's OutlookVersion property, exposed here under the name Version, with no
	''' Nothing check.
	''' </summary>
	Public ReadOnly Property Version() As String
		Get
			Return contact.OutlookVersion
		End Get
	End Property

	Public Property WebPage() As String
		Get
			Return IIf(contact.WebPage Is Nothing, "", contact.WebPage)
		End Get
		Set(ByVal Value As String)
			contact.WebPage = Value
		End Set
	End Property
#End Region
End Class
