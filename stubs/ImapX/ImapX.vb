' Stand-in for the ImapX IMAP client library (not served by any registry). It holds only the
' members the program calls, written from its callers, and hands the IMAP work on to MailKit.
' Folders are opened read-only, so nothing it does marks a message read.
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Search
Imports ImapX.Enums

Namespace ImapX.Enums
    <Flags>
    Public Enum MessageFetchMode
        None = 0
        Tiny = 1
        Minimal = 2
        Basic = 4
        Headers = 8
        BodyStructure = 16
        Body = 32
        Full = 64
    End Enum

    ''' <summary>
    ''' Neither value changes anything in this stub, which lists subfolders only when first asked
    ''' for; in ImapX, Full loads the whole folder tree as soon as the folders are first requested.
    ''' </summary>
    Public Enum FolderTreeBrowseMode
        Lazy = 0
        Full = 1
    End Enum
End Namespace

Namespace ImapX
    Public Class ClientBehavior
        Public Property MessageFetchMode As MessageFetchMode = MessageFetchMode.Headers
        ''' <summary>Subfolders are listed when first asked for, in either mode.</summary>
        Public Property FolderTreeBrowseMode As FolderTreeBrowseMode = FolderTreeBrowseMode.Lazy
    End Class

    Public Class ImapClient
        Friend ReadOnly Imap As New MailKit.Net.Imap.ImapClient()
        Private ReadOnly host As String
        Private ReadOnly port As Integer
        Private ReadOnly useSsl As Boolean
        Private _folders As FolderCollection

        Public ReadOnly Property Behavior As New ClientBehavior()

        Public Sub New(host As String, port As Integer, useSsl As Boolean, validateServerCertificate As Boolean)
            Me.host = host
            Me.port = port
            Me.useSsl = useSsl
            If Not validateServerCertificate Then Imap.ServerCertificateValidationCallback = Function(s, c, ch, e) True
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                Return Imap.IsConnected
            End Get
        End Property

        Public ReadOnly Property IsAuthenticated As Boolean
            Get
                Return Imap.IsAuthenticated
            End Get
        End Property

        Public Function Connect() As Boolean
            Imap.Connect(host, port, useSsl)
            Return Imap.IsConnected
        End Function

        Public Function Login(user As String, password As String) As Boolean
            Try
                Imap.Authenticate(user, password)
            Catch ex As MailKit.Security.AuthenticationException
                Return False
            End Try
            Return Imap.IsAuthenticated
        End Function

        ''' <summary>Sends LOGOUT, which also ends the connection.</summary>
        Public Sub Logout()
            Imap.Disconnect(True)
        End Sub

        Public Sub Disconnect()
            Imap.Disconnect(False)
        End Sub

        ''' <summary>The account's top-level folders.</summary>
        Public ReadOnly Property Folders As FolderCollection
            Get
                If _folders Is Nothing Then
                    Dim root = Imap.GetFolder(Imap.PersonalNamespaces(0))
                    _folders = New FolderCollection(Me, root.GetSubfolders(False))
                End If
                Return _folders
            End Get
        End Property

        Friend Function GetSpecial(kind As SpecialFolder) As Folder
            Return New Folder(Me, Imap.GetFolder(kind))
        End Function
    End Class

    Public Class FolderCollection
        Implements IEnumerable(Of Folder)

        Private ReadOnly client As ImapClient
        Private ReadOnly items As List(Of Folder)

        Friend Sub New(client As ImapClient, folders As IEnumerable(Of IMailFolder))
            Me.client = client
            items = folders.Select(Function(f) New Folder(client, f)).ToList()
        End Sub

        Default Public ReadOnly Property Item(name As String) As Folder
            Get
                Dim found = items.FirstOrDefault(Function(f) f.Name = name)
                If found Is Nothing Then Throw New KeyNotFoundException("No folder named " & name)
                Return found
            End Get
        End Property

        Public ReadOnly Property Inbox As Folder
            Get
                Return New Folder(client, client.Imap.Inbox)

            End Get
        End Property

        Public ReadOnly Property All As Folder
            Get
                Return client.GetSpecial(SpecialFolder.All)
            End Get
        End Property

        Public ReadOnly Property Drafts As Folder
            Get
                Return client.GetSpecial(SpecialFolder.Drafts)
            End Get
        End Property

        Public ReadOnly Property Trash As Folder
            Get
                Return client.GetSpecial(SpecialFolder.Trash)
            End Get
        End Property

        Public ReadOnly Property Junk As Folder
            Get
                Return client.GetSpecial(SpecialFolder.Junk)
            End Get
        End Property

        Public ReadOnly Property Flagged As Folder
            Get
                Return client.GetSpecial(SpecialFolder.Flagged)
            End Get
        End Property

        Public ReadOnly Property Important As Folder
            Get
                Return client.GetSpecial(SpecialFolder.Important)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Folder) Implements IEnumerable(Of Folder).GetEnumerator
            Return items.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function
    End Class

    Public Class Folder
        Private ReadOnly client As ImapClient
        Friend ReadOnly Inner As IMailFolder
        Private _subFolders As FolderCollection

        Friend Sub New(client As ImapClient, inner As IMailFolder)
            Me.client = client
            Me.Inner = inner
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return Inner.Name
            End Get
        End Property

        Public ReadOnly Property SubFolders As FolderCollection
            Get
                If _subFolders Is Nothing Then _subFolders = New FolderCollection(client, Inner.GetSubfolders(False))
                Return _subFolders
            End Get
        End Property


        Friend Sub EnsureOpen()
            If Not Inner.IsOpen Then Inner.Open(FolderAccess.ReadOnly)
        End Sub

        ''' <summary>Runs query, an IMAP search key such as ALL, SEEN or UNSEEN, as it is.</summary>
        Public Function Search(query As String, mode As MessageFetchMode) As Message()
            EnsureOpen()
            Dim found = DirectCast(Inner, ImapFolder).Search(query).UniqueIds
            Dim result = found.Select(Function(uid) New Message(client, Me, uid)).ToArray()
            For Each m In result
                m.Download(mode)
            Next
            Return result
        End Function
    End Class


    Public Class MailAddress
        Public Property Address As String
    End Class

    Public Class MessageBody
        Public Property Text As String
    End Class

    Public Class Message
        Private ReadOnly client As ImapClient
        Private ReadOnly folder As Folder
        Private ReadOnly id As UniqueId

        Friend Sub New(client As ImapClient, folder As Folder, id As UniqueId)
            Me.client = client
            Me.folder = folder
            Me.id = id
        End Sub


        Public Property From As MailAddress
        Public Property [To] As New List(Of MailAddress)
        Public Property Cc As New List(Of MailAddress)
        Public Property Bcc As New List(Of MailAddress)
        Public Property Body As New MessageBody()

        Public Sub Download()
            Download(client.Behavior.MessageFetchMode)
        End Sub

        ''' <summary>Every mode but None brings the addresses; Full and Body bring the text too.</summary>
        Public Sub Download(mode As MessageFetchMode)
            If mode = MessageFetchMode.None Then Return
            folder.EnsureOpen()
            Dim summary = folder.Inner.Fetch({id}, New FetchRequest(MessageSummaryItems.UniqueId Or MessageSummaryItems.Envelope)).FirstOrDefault()
            If summary Is Nothing Then Return
            Dim env = summary.Envelope
            From = env.From.Mailboxes.Select(AddressOf ToAddress).FirstOrDefault()
            [To] = env.To.Mailboxes.Select(AddressOf ToAddress).ToList()
            Cc = env.Cc.Mailboxes.Select(AddressOf ToAddress).ToList()
            Bcc = env.Bcc.Mailboxes.Select(AddressOf ToAddress).ToList()
            If (mode And (MessageFetchMode.Full Or MessageFetchMode.Body)) <> 0 Then
                Body.Text = If(folder.Inner.GetMessage(id).TextBody, "")
            End If
        End Sub

        Private Shared Function ToAddress(box As MimeKit.MailboxAddress) As MailAddress
            Return New MailAddress With {.Address = box.Address}

        End Function
    End Class
End Namespace
