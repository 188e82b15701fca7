' Stand-in for Microsoft.Office.Interop.Outlook. Outlook is a host program and is not rebuilt:
' this is one Outlook profile held in memory, shared by every Application, whose default folders
' (inbox, sent items, calendar, contacts, tasks) hold mail, appointment, contact and task items
' that the program reads, creates, moves and sends. Only the members the program calls.
Imports System.Collections.ObjectModel

Public Enum OlItemType
    olMailItem = 0
    olAppointmentItem = 1
    olContactItem = 2
    olTaskItem = 3
End Enum

Public Enum OlMailRecipientType
    olTo = 1
    olCC = 2
    olBCC = 3
End Enum

''' <summary>What every Outlook item has: its entry id and the folder that holds it.</summary>
Public MustInherit Class OutlookItem
    Private Shared intLastID As Integer

    Public ReadOnly Property EntryID As String
    Public Property Parent As MAPIFolder
    Public Property Subject As String = ""
    Public Property Body As String = ""
    Public Property CreationTime As Date = Date.Now

    Protected Sub New()
        intLastID += 1
        EntryID = "ITEM" & intLastID.ToString("D8")
    End Sub

    ''' <summary>Files the item in its type's default folder when it is in none yet.</summary>
    Public Sub Save()
        If Parent Is Nothing Then Application.Store.DefaultFolderFor(Me).Items.Add(Me)
    End Sub

    ''' <summary>Outlook would open its own window for the item; there is none here.</summary>
    Public Sub Display()
    End Sub

    ''' <summary>
    ''' Outlook's Move is a function that returns the moved item; here the same object, with its
    ''' EntryID, just changes folder and nothing is returned.
    ''' </summary>
    Public Sub Move(ByVal folder As MAPIFolder)
        If Parent IsNot Nothing Then Parent.Items.Remove(Me)
        folder.Items.Add(Me)
    End Sub
End Class

Public Class MailItem
    Inherits OutlookItem

    Public Property [To] As String = ""
    Public Property CC As String = ""
    Public Property BCC As String = ""
    Public Property SenderName As String = ""
    Public Property SenderEmailAddress As String = ""
    Public Property ReceivedByName As String = ""
    Public Property ReceivedTime As Date = Date.Now
    Public Property SentOn As Date
    Public Property UnRead As Boolean = True
End Class

Public Class AppointmentItem
    Inherits OutlookItem

    Public Property Start As Date
End Class

Public Class TaskItem
    Inherits OutlookItem

    Public Property DueDate As Date
End Class

Public Class ContactItem
    Inherits OutlookItem

    Public Property Title As String = ""
    Public Property FirstName As String = ""
    Public Property LastName As String = ""
    Public Property CompanyName As String = ""
    Public Property Email1Address As String = ""
    Public Property BusinessTelephoneNumber As String = ""
    Public Property BusinessFaxNumber As String = ""
    Public Property MobileTelephoneNumber As String = ""
    Public Property BusinessAddress As String = ""
    Public Property BusinessAddressCity As String = ""
    Public Property BusinessAddressState As String = ""
    Public Property BusinessAddressPostalCode As String = ""
    Public Property BusinessAddressCountry As String = ""

    Public ReadOnly Property FullName As String
        Get
            Return Trim(FirstName & " " & LastName)
        End Get
    End Property
End Class

Public Class Items
    Inherits Collection(Of OutlookItem)

    Private ReadOnly objFolder As MAPIFolder

    Friend Sub New(ByVal folder As MAPIFolder)
        objFolder = folder
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As OutlookItem)
        item.Parent = objFolder
        MyBase.InsertItem(index, item)
    End Sub
End Class

Public Class Folders
    Inherits Collection(Of MAPIFolder)
End Class

Public Class MAPIFolder
    Private Shared intLastID As Integer

    Public ReadOnly Property Name As String
    Public ReadOnly Property EntryID As String
    Public ReadOnly Property DefaultItemType As OlItemType
    Public ReadOnly Property Items As Items
    Public ReadOnly Property Folders As New Folders

    Friend Sub New(ByVal strName As String, ByVal enuItemType As OlItemType)
        intLastID += 1
        Name = strName
        EntryID = "FOLDER" & intLastID.ToString("D4")
        DefaultItemType = enuItemType
        Items = New Items(Me)
    End Sub
End Class

''' <summary>The profile's folders, by the number Outlook gives each default folder.</summary>
Friend Class Store
    Friend ReadOnly DefaultFolders As New Dictionary(Of Integer, MAPIFolder) From {
        {3, New MAPIFolder("Deleted Items", OlItemType.olMailItem)},
        {4, New MAPIFolder("Outbox", OlItemType.olMailItem)},
        {5, New MAPIFolder("Sent Items", OlItemType.olMailItem)},
        {6, New MAPIFolder("Inbox", OlItemType.olMailItem)},
        {9, New MAPIFolder("Calendar", OlItemType.olAppointmentItem)},
        {10, New MAPIFolder("Contacts", OlItemType.olContactItem)},
        {13, New MAPIFolder("Tasks", OlItemType.olTaskItem)}}

    Friend Function AllFolders() As IEnumerable(Of MAPIFolder)
        Dim list As New List(Of MAPIFolder)
        Dim pending As New Queue(Of MAPIFolder)(DefaultFolders.Values)
        Do While pending.Count > 0
            Dim folder As MAPIFolder = pending.Dequeue()
            list.Add(folder)
            For Each child As MAPIFolder In folder.Folders
                pending.Enqueue(child)
            Next
        Loop
        Return list
    End Function

    Friend Function DefaultFolderFor(ByVal item As OutlookItem) As MAPIFolder
        If TypeOf item Is ContactItem Then Return DefaultFolders(10)
        If TypeOf item Is AppointmentItem Then Return DefaultFolders(9)
        If TypeOf item Is TaskItem Then Return DefaultFolders(13)
        Return DefaultFolders(6)
    End Function
End Class

Public Class [NameSpace]
    Public Function GetDefaultFolder(ByVal FolderType As Object) As MAPIFolder
        Dim folder As MAPIFolder = Nothing
        ' Only the seven folders of the store exist here, so a default folder that Outlook has but
        ' the store lacks, such as drafts, raises ArgumentException.
        If Not Application.Store.DefaultFolders.TryGetValue(CInt(FolderType), folder) Then
            Throw New ArgumentException("The profile has no such default folder: " & FolderType.ToString())
        End If
        Return folder
    End Function

    Public Function GetFolderFromID(ByVal EntryIDFolder As String) As MAPIFolder
        Dim folder As MAPIFolder = Application.Store.AllFolders().FirstOrDefault(Function(f) f.EntryID = EntryIDFolder)
        If folder Is Nothing Then Throw New ArgumentException("No folder has the entry id " & EntryIDFolder)
        Return folder
    End Function

    Public Function GetItemFromID(ByVal EntryIDItem As String) As Object
        For Each folder As MAPIFolder In Application.Store.AllFolders()
            For Each item As OutlookItem In folder.Items
                If item.EntryID = EntryIDItem Then Return item
            Next
        Next
        Throw New ArgumentException("No item has the entry id " & EntryIDItem)
    End Function
End Class

Public Class Application
    Friend Shared ReadOnly Store As New Store

    ''' <summary>
    ''' The Type argument is ignored, and each call gives a new NameSpace over the one shared store,
    ''' while Outlook accepts only "MAPI".
    ''' </summary>
    Public Function GetNamespace(ByVal Type As String) As [NameSpace]
        Return New [NameSpace]
    End Function

    Public Function CreateItem(ByVal ItemType As OlItemType) As Object
        Select Case ItemType
            Case OlItemType.olContactItem
                Return New ContactItem
            Case OlItemType.olAppointmentItem
                Return New AppointmentItem
            Case OlItemType.olTaskItem
                Return New TaskItem
        End Select
        ' Any other item type gives a MailItem in this stub, where Outlook creates the kind of
        ' item asked for.
        Return New MailItem
    End Function
End Class
