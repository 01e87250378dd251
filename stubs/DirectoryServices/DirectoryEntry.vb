' Stand-in for System.DirectoryServices, the .NET library that hands every directory call to
' ADSI, a Windows component (Mono's own copy cannot do that work). This unsigned assembly is
' copied beside the exe and does the same work over LDAP with Novell.Directory.Ldap, for the
' types and members ADTOOL_PRO calls, including the ADSI methods reached through Invoke,
' InvokeGet and InvokeSet.
Imports System.Security.AccessControl
Imports System.Security.Principal

Namespace System.DirectoryServices

    Public Enum AuthenticationTypes
        None = 0
        Secure = 1
        Encryption = 2
    End Enum

    Public Enum SearchScope
        Base = 0
        OneLevel = 1
        Subtree = 2
    End Enum

    Public Class DirectoryEntry
        Inherits ComponentModel.Component

        Private entryPath As String = ""
        Private loaded As PropertyCollection
        Private newClass As String
        Private isNew As Boolean

        Public Property Username As String
        Public Property Password As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal path As String, ByVal username As String, ByVal password As String)
            Me.New(path, username, password, AuthenticationTypes.Secure)
        End Sub

        ''' <summary>
        ''' The authentication type is dropped, and each connection binds as Username with a plain
        ''' LDAP bind, unlike .NET, which keeps AuthenticationType and hands it to ADSI.
        ''' </summary>
        Public Sub New(ByVal path As String, ByVal username As String, ByVal password As String, ByVal authenticationType As AuthenticationTypes)
            entryPath = path
            Me.Username = username
            Me.Password = password
        End Sub

        Public Property Path As String
            Get
                Return entryPath
            End Get
            Set(ByVal value As String)
                entryPath = value
                loaded = Nothing
            End Set
        End Property

        Friend ReadOnly Property DistinguishedName As String
            Get
                Dim server As String = Nothing, port As Integer, dn As String = Nothing
                ParsePath(entryPath, server, port, dn)
                Return dn
            End Get
        End Property

        ''' <summary>The relative name, such as "CN=Users".</summary>
        Public ReadOnly Property Name As String
            Get
                Dim rdn As String = Nothing, parent As String = Nothing
                SplitDn(DistinguishedName, rdn, parent)
                Return rdn
            End Get
        End Property

        ''' <summary>The most specific class: the last objectClass value, or for a new child the
        ''' class it was added with.</summary>
        Public ReadOnly Property SchemaClassName As String
            Get
                If newClass IsNot Nothing Then Return newClass
                Dim classes As PropertyValueCollection = Properties("objectClass")
                Return CStr(classes(classes.Count - 1))
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyCollection
            Get
                If loaded Is Nothing Then RefreshCache()
                Return loaded
            End Get
        End Property

        Public ReadOnly Property Children As DirectoryEntries
            Get
                Return New DirectoryEntries(Me)
            End Get
        End Property

        Public ReadOnly Property NativeObject As Object
            Get
                ' Always throws NotSupportedException here, whereas in .NET this gives the entry's
                ' ADSI COM object, so code that casts it to an ActiveDs interface fails.
                Throw New NotSupportedException("ADSI's native object does not exist here.")
            End Get
        End Property

        Friend Function Connection() As Novell.Directory.Ldap.LdapConnection
            Return Connect(entryPath, Username, Password)
        End Function

        ''' <summary>An entry for another DN on the same server, with the same account.</summary>
        Friend Function Relative(ByVal dn As String, Optional ByVal values As PropertyCollection = Nothing) As DirectoryEntry
            Dim entry As New DirectoryEntry(PathPrefix(entryPath) & dn, Username, Password)
            entry.loaded = values
            Return entry
        End Function

        Friend Shared Function Load(ByVal conn As LdapConnection, ByVal found As LdapEntry, ByVal largeAsObject As Boolean) As PropertyCollection
            Dim values As New PropertyCollection
            For Each attr As LdapAttribute In found.getAttributeSet()
                values(attr.Name).Load(ValuesOf(conn, attr, largeAsObject))
            Next
            Return values
        End Function

        Friend Shared Function NewChild(ByVal parent As DirectoryEntry, ByVal name As String, ByVal schemaClassName As String) As DirectoryEntry
            Dim child As DirectoryEntry = parent.Relative(name & "," & parent.DistinguishedName, New PropertyCollection)
            child.newClass = schemaClassName
            child.isNew = True
            Return child
        End Function

        ''' <summary>Loads every attribute of the entry; the first use binds.</summary>
        Public Sub RefreshCache()
            Dim conn As LdapConnection = Connection()
            loaded = Load(conn, Search(conn, DistinguishedName, LdapConnection.SCOPE_BASE, "(objectClass=*)", Nothing)(0), True)
        End Sub

        ''' <summary>Writes what changed since the load, as ADSI's SetInfo: a new child is added
        ''' with its class and properties, a changed property is replaced with its values.</summary>
        Public Sub CommitChanges()
            If loaded Is Nothing Then Exit Sub
            Try
                If isNew Then
                    Dim attrs As New LdapAttributeSet
                    attrs.Add(New LdapAttribute("objectClass", newClass))
                    For Each values As PropertyValueCollection In loaded.All.Where(Function(v) v.Count > 0)
                        attrs.Add(ToAttribute(values.PropertyName, values))
                    Next
                    Connection().Add(New LdapEntry(DistinguishedName, attrs))
                    isNew = False
                Else
                    ' A cleared attribute is deleted, and left alone when it was never set.
                    Dim mods As LdapModification() = loaded.Changed.Where(Function(v) v.Count > 0 OrElse v.WasLoaded) _
                        .Select(Function(v) New LdapModification(If(v.Count > 0, LdapModification.REPLACE, LdapModification.DELETE), ToAttribute(v.PropertyName, v))).ToArray()
                    If mods.Length > 0 Then Connection().Modify(DistinguishedName, mods)
                End If
            Catch ex As LdapException
                Throw Failure(ex)
            End Try
            For Each values As PropertyValueCollection In loaded.All
                values.Changed = False
                values.WasLoaded = values.Count > 0
            Next
        End Sub

        ''' <summary>Deletes the entry and its whole subtree, deepest first.</summary>
        Public Sub DeleteTree()
            Dim conn As LdapConnection = Connection()
            ' A descendant's DN ends with its ancestor's, so the longer DNs go first.
            For Each found As LdapEntry In Search(conn, DistinguishedName, LdapConnection.SCOPE_SUB, "(objectClass=*)", {"1.1"}).OrderByDescending(Function(e) e.DN.Length)
                Try
                    conn.Delete(found.DN)
                Catch ex As LdapException
                    Throw Failure(ex)
                End Try
            Next
        End Sub

        ''' <summary>Moves the entry under the new parent; the loaded properties stay.</summary>
        Public Sub MoveTo(ByVal newParent As DirectoryEntry)
            Dim rdn As String = Name
            Try
                Connection().Rename(DistinguishedName, rdn, newParent.DistinguishedName, True)
            Catch ex As LdapException
                Throw Failure(ex)
            End Try
            entryPath = PathPrefix(entryPath) & rdn & "," & newParent.DistinguishedName
        End Sub

        ''' <summary>
        ''' Does nothing, unlike .NET, where Close releases the entry's ADSI object; the bound
        ''' connection stays cached in Ldap and is reused by later entries for the same server, port
        ''' and account.
        ''' </summary>
        Public Sub Close()
        End Sub

        ''' <summary>ADSI's methods: setPassword on a user, Add and Remove of a member on a group.
        ''' They act at once and leave the loaded properties alone.</summary>
        Public Function Invoke(ByVal methodName As String, ByVal ParamArray args() As Object) As Object
            Dim change As LdapModification
            ' Only setPassword, Add and Remove are handled, each as one immediate LDAP modify; any
            ' other name throws NotSupportedException, while .NET's Invoke passes any method name
            ' on to the ADSI object.
            Select Case methodName.ToLowerInvariant()
                Case "setpassword"
                    Dim bytes As Byte() = Text.Encoding.Unicode.GetBytes("""" & CStr(args(0)) & """")
                    change = New LdapModification(LdapModification.REPLACE, ToAttribute("unicodePwd", {bytes}))
                Case "add", "remove"
                    Dim server As String = Nothing, port As Integer, member As String = Nothing
                    ParsePath(CStr(args(0)), server, port, member)
                    change = New LdapModification(If(methodName.ToLowerInvariant() = "add", LdapModification.ADD, LdapModification.DELETE), New LdapAttribute("member", member))
                Case Else
                    Throw New NotSupportedException("ADSI method " & methodName & " is not supported here.")
            End Select
            Try
                Connection().Modify(DistinguishedName, change)
            Catch ex As LdapException
                Throw Failure(ex)
            End Try
            Return Nothing
        End Function

        ''' <summary>ADSI's properties AccountExpirationDate and ntSecurityDescriptor.</summary>
        Public Function InvokeGet(ByVal propertyName As String) As Object
            ' Only these two property names are read; any other throws NotSupportedException,
            ' while .NET's InvokeGet reads whatever property the ADSI object exposes.
            Select Case propertyName.ToLowerInvariant()
                Case "accountexpirationdate"
                    Dim expires As Long = LargeInteger.ToLong(Properties("accountExpires").Value)
                    If expires = Long.MaxValue Then Return #1/1/1970#
                    Return DateTime.FromFileTime(expires)
                Case "ntsecuritydescriptor"
                    Dim conn As LdapConnection = Connection()
                    Dim found As LdapEntry = Search(conn, DistinguishedName, LdapConnection.SCOPE_BASE, "(objectClass=*)", {"nTSecurityDescriptor"})(0)
                    Return New SecurityDescriptor(ValuesOf(conn, found.getAttribute("nTSecurityDescriptor"), True)(0))
                Case Else
                    Throw New NotSupportedException("ADSI property " & propertyName & " is not supported here.")
            End Select
        End Function

        ''' <summary>ADSI's properties AccountDisabled, IsAccountLocked (False only),
        ''' AccountExpirationDate and ntSecurityDescriptor; written by the next CommitChanges.</summary>
        Public Sub InvokeSet(ByVal propertyName As String, ByVal ParamArray args() As Object)
            Select Case propertyName.ToLowerInvariant()
                Case "accountdisabled"
                    Dim control As Integer = CInt(Properties("userAccountControl").Value)
                    Properties("userAccountControl").Value = If(CBool(args(0)), control Or 2, control And Not 2)
                Case "isaccountlocked"
                    If CBool(args(0)) Then Throw New NotSupportedException("An account can only be unlocked.")
                    Properties("lockoutTime").Value = 0L
                Case "accountexpirationdate"
                    Properties("accountExpires").Value = CDate(args(0)).ToFileTime()
                Case "ntsecuritydescriptor"
                    Properties("nTSecurityDescriptor").Value = DirectCast(args(0), SecurityDescriptor).BinaryForm()
                Case Else
                    Throw New NotSupportedException("ADSI property " & propertyName & " is not supported here.")
            End Select
        End Sub
    End Class

    Public Class DirectoryEntries
        Implements IEnumerable

        Private ReadOnly parent As DirectoryEntry

        Friend Sub New(ByVal parent As DirectoryEntry)
            Me.parent = parent
        End Sub

        ''' <summary>The one-level children, with their properties loaded.</summary>
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Dim conn As LdapConnection = parent.Connection()
            Return Search(conn, parent.DistinguishedName, LdapConnection.SCOPE_ONE, "(objectClass=*)", Nothing) _
                .Select(Function(e) parent.Relative(e.DN, DirectoryEntry.Load(conn, e, True))).ToList().GetEnumerator()
        End Function

        Public Function Add(ByVal name As String, ByVal schemaClassName As String) As DirectoryEntry
            Return DirectoryEntry.NewChild(parent, name, schemaClassName)
        End Function
    End Class

    ''' <summary>ADSI's security descriptor object over the binary nTSecurityDescriptor.</summary>
    Friend Class SecurityDescriptor
        Implements ActiveDs.IADsSecurityDescriptor

        Private ReadOnly raw As RawSecurityDescriptor

        Public Sub New(ByVal binaryForm As Byte())
            raw = New RawSecurityDescriptor(binaryForm, 0)
        End Sub

        Public ReadOnly Property DiscretionaryAcl As Object Implements ActiveDs.IADsSecurityDescriptor.DiscretionaryAcl
            Get
                Return New AccessControlList(raw.DiscretionaryAcl)
            End Get
        End Property

        Public Function BinaryForm() As Byte()
            Dim bytes(raw.BinaryLength - 1) As Byte
            raw.GetBinaryForm(bytes, 0)
            Return bytes
        End Function
    End Class

    Friend Class AccessControlList
        Implements ActiveDs.IADsAccessControlList

        Private ReadOnly acl As RawAcl

        Public Sub New(ByVal acl As RawAcl)
            Me.acl = acl
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(0, acl.Count).Select(Function(i) New AccessControlEntry(acl, i)).ToList().GetEnumerator()
        End Function
    End Class

    Friend Class AccessControlEntry
        Implements ActiveDs.IADsAccessControlEntry

        Private ReadOnly acl As RawAcl
        Private ReadOnly index As Integer

        Public Sub New(ByVal acl As RawAcl, ByVal index As Integer)
            Me.acl = acl
            Me.index = index
        End Sub

        ''' <summary>The trustee as Windows names its SID.</summary>
        Public ReadOnly Property Trustee As String Implements ActiveDs.IADsAccessControlEntry.Trustee
            Get
                ' Only the Everyone and SELF SIDs are turned into names here: any other SID comes
                ' back in its S-1-... string form, and an ACE that is not a KnownAce gives an
                ' empty string, whereas ADSI gives trustees as account names.
                If Not TypeOf acl(index) Is KnownAce Then Return ""
                Dim sid As String = DirectCast(acl(index), KnownAce).SecurityIdentifier.Value
                Select Case sid
                    Case "S-1-1-0" : Return "Everyone"
                    Case "S-1-5-10" : Return "NT AUTHORITY\SELF"
                    Case Else : Return sid
                End Select
            End Get
        End Property

        ''' <summary>The object ACE's GUID in braces, or "" when it has none.</summary>
        Public ReadOnly Property ObjectType As String Implements ActiveDs.IADsAccessControlEntry.ObjectType
            Get
                Dim ace As ObjectAce = TryCast(acl(index), ObjectAce)
                If ace Is Nothing OrElse (ace.ObjectAceFlags And ObjectAceFlags.ObjectAceTypePresent) = 0 Then Return ""
                Return ace.ObjectAceType.ToString("B").ToUpperInvariant()
            End Get
        End Property

        ''' <summary>0 or 5 allows, 1 or 6 denies; setting it turns the ACE into that kind.</summary>
        Public Property AceType As Integer Implements ActiveDs.IADsAccessControlEntry.AceType
            Get
                Return CInt(acl(index).AceType)
            End Get
            Set(ByVal value As Integer)
                ' Only allow versus deny survives: 1 and 6 give a deny ACE, every other number
                ' gives an allow ACE, and an object ACE stays an object ACE, so setting 1 on an
                ' object ACE reads back as 6; ADSI keeps the number as set.
                Dim qualifier As AceQualifier = If(value = 1 OrElse value = 6, AceQualifier.AccessDenied, AceQualifier.AccessAllowed)
                Dim replacement As GenericAce
                If TypeOf acl(index) Is ObjectAce Then
                    Dim ace As ObjectAce = acl(index)
                    replacement = New ObjectAce(ace.AceFlags, qualifier, ace.AccessMask, ace.SecurityIdentifier, ace.ObjectAceFlags, ace.ObjectAceType, ace.InheritedObjectAceType, False, Nothing)
                Else
                    Dim ace As CommonAce = acl(index)
                    replacement = New CommonAce(ace.AceFlags, qualifier, ace.AccessMask, ace.SecurityIdentifier, False, Nothing)
                End If
                acl.RemoveAce(index)
                acl.InsertAce(index, replacement)
            End Set
        End Property
    End Class
End Namespace
