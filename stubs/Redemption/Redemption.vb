' Stand-in for the Redemption library (safe access to Outlook items without security prompts),
' over the Outlook stand-in. Each Safe item wraps the Outlook item put in its Item property and
' reads it; SafeMailItem also sends. CreateObject("Redemption.X") finds these classes by ProgId.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Outlook

Public Enum rdoDefaultFolders
    olFolderDeletedItems = 3
    olFolderOutbox = 4
    olFolderSentMail = 5
    olFolderInbox = 6
    olFolderCalendar = 9
    olFolderContacts = 10
    olFolderTasks = 13
    olFolderConflicts = 19
    olFolderSyncIssues = 20
    olFolderLocalFailures = 21
    olFolderServerFailures = 22
End Enum

Public Class MAPIFolder
End Class

<ProgId("Redemption.SafeCurrentUser")>
Public Class SafeCurrentUser
    ''' <summary>The user whose profile is open: the one running the program.</summary>
    Public ReadOnly Property Name As String
        Get
            ' In this stub the name is the operating-system login name of whoever runs the
            ' program, unlike Redemption, where it is the name of the user of the open mail
            ' profile.
            Return Environment.UserName
        End Get
    End Property

    Public Sub Cleanup()
    End Sub
End Class

''' <summary>One address; its Type says whether it goes to To, CC or BCC.</summary>
Public Class SafeRecipient
    Public Property Address As String
    Public Property Type As OlMailRecipientType = OlMailRecipientType.olTo
End Class

Public Class SafeRecipients
    Private ReadOnly recipients As New List(Of SafeRecipient)

    Public Function Add(ByVal strAddress As String) As SafeRecipient
        Add = New SafeRecipient With {.Address = strAddress}
        recipients.Add(Add)
    End Function

    ''' <summary>Every recipient here is an address, so each one resolves.</summary>
    Public Function ResolveAll() As Boolean
        ' This stub returns True without checking anything, unlike Redemption, where ResolveAll
        ' looks each recipient up in the address book and returns False when any stays unresolved.
        Return True
    End Function

    ''' <summary>The addresses of one type, joined as Outlook shows them.</summary>
    Friend Function Addresses(ByVal olType As OlMailRecipientType) As String
        Return String.Join("; ", recipients.Where(Function(r) r.Type = olType).Select(Function(r) r.Address))
    End Function
End Class

<ProgId("Redemption.SafeMailItem")>
Public Class SafeMailItem
    Public Property Item As Object
    Public ReadOnly Property Recipients As New SafeRecipients

    Private ReadOnly Property Mail As MailItem
        Get
            Return CType(Item, MailItem)
        End Get
    End Property

    Public Property Subject As String
        Get
            Return Mail.Subject
        End Get
        Set(ByVal value As String)
            Mail.Subject = value
        End Set
    End Property

    Public Property Body As String
        Get
            Return Mail.Body
        End Get
        Set(ByVal value As String)
            Mail.Body = value
        End Set
    End Property

    Public ReadOnly Property SenderName As String
        Get
            Return Mail.SenderName
        End Get
    End Property

    Public ReadOnly Property SenderEmailAddress As String
        Get
            Return Mail.SenderEmailAddress
        End Get
    End Property

    Public ReadOnly Property ReceivedByName As String
        Get
            Return Mail.ReceivedByName
        End Get
    End Property

    Public ReadOnly Property CC As String
        Get
            Return Mail.CC
        End Get
    End Property

    ''' <summary>Sends the mail: it is addressed to the recipients and filed in Sent Items.</summary>
    Public Sub Send()
        Mail.To = Recipients.Addresses(OlMailRecipientType.olTo)
        Mail.CC = Recipients.Addresses(OlMailRecipientType.olCC)
        Mail.BCC = Recipients.Addresses(OlMailRecipientType.olBCC)
        Mail.SentOn = Date.Now
        Mail.UnRead = False
        Mail.Move(New Microsoft.Office.Interop.Outlook.Application().GetNamespace("MAPI").GetDefaultFolder(rdoDefaultFolders.olFolderSentMail))
    End Sub
End Class

<ProgId("Redemption.SafeContactItem")>
Public Class SafeContactItem
    Public Property Item As Object

    Private ReadOnly Property Contact As ContactItem
        Get
            Return CType(Item, ContactItem)
        End Get
    End Property

    Public ReadOnly Property FullName As String
        Get
            Return Contact.FullName
        End Get
    End Property

    Public ReadOnly Property Title As String
        Get
            Return Contact.Title
        End Get
    End Property

    Public ReadOnly Property FirstName As String
        Get
            Return Contact.FirstName
        End Get
    End Property

    Public ReadOnly Property LastName As String
        Get
            Return Contact.LastName
        End Get
    End Property

    Public ReadOnly Property CompanyName As String
        Get
            Return Contact.CompanyName
        End Get
    End Property

    Public ReadOnly Property Email1Address As String
        Get
            Return Contact.Email1Address
        End Get
    End Property

    Public ReadOnly Property BusinessTelephoneNumber As String
        Get
            Return Contact.BusinessTelephoneNumber
        End Get
    End Property

    Public ReadOnly Property BusinessFaxNumber As String
        Get
            Return Contact.BusinessFaxNumber
        End Get
    End Property

    Public ReadOnly Property MobileTelephoneNumber As String
        Get
            Return Contact.MobileTelephoneNumber
        End Get
    End Property

    Public ReadOnly Property BusinessAddress As String
        Get
            Return Contact.BusinessAddress
        End Get
    End Property

    Public ReadOnly Property BusinessAddressCity As String
        Get
            Return Contact.BusinessAddressCity
        End Get
    End Property

    Public ReadOnly Property BusinessAddressState As String
        Get
            Return Contact.BusinessAddressState
        End Get
    End Property

    Public ReadOnly Property BusinessAddressPostalCode As String
        Get
            Return Contact.BusinessAddressPostalCode
        End Get
    End Property

    Public ReadOnly Property BusinessAddressCountry As String
        Get
            Return Contact.BusinessAddressCountry
        End Get
    End Property
End Class

<ProgId("Redemption.SafeTaskItem")>
Public Class SafeTaskItem
    Public Property Item As Object

    Public ReadOnly Property Subject As String
        Get
            Return CType(Item, TaskItem).Subject
        End Get
    End Property

    Public ReadOnly Property DueDate As Date
        Get
            Return CType(Item, TaskItem).DueDate
        End Get
    End Property
End Class

<ProgId("Redemption.SafeMeetingItem")>
Public Class SafeMeetingItem
    Public Property Item As Object

    Public ReadOnly Property Subject As String
        Get
            Return CType(Item, OutlookItem).Subject
        End Get
    End Property

    Public ReadOnly Property CreationTime As Date
        Get
            Return CType(Item, OutlookItem).CreationTime
        End Get
    End Property
End Class
