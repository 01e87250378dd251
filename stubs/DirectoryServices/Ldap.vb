' Part of the System.DirectoryServices stand-in (see DirectoryEntry.vb): the LDAP work behind
' it, handed to Novell.Directory.Ldap. Keeps one bound connection per server and account, as
' ADSI does, and types attribute values by the syntax the server's schema gives them.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace System.DirectoryServices

    Friend Module Ldap
        Public Const SyntaxInteger As String = "1.3.6.1.4.1.1466.115.121.1.27"
        Public Const SyntaxBoolean As String = "1.3.6.1.4.1.1466.115.121.1.7"
        Public Const SyntaxTime As String = "1.3.6.1.4.1.1466.115.121.1.24"
        Public Const SyntaxOctets As String = "1.3.6.1.4.1.1466.115.121.1.40"
        Public Const SyntaxLargeInteger As String = "1.2.840.113556.1.4.906"
        Public Const SyntaxSecurityDescriptor As String = "1.2.840.113556.1.4.907"

        Private ReadOnly connections As New Dictionary(Of String, LdapConnection)
        Private ReadOnly schemas As New Dictionary(Of String, Dictionary(Of String, String))

        ''' <summary>Splits "LDAP://[server[:port]/]DN" into its server (the setting LdapServer,
        ''' localhost by default, when the path names none), port and DN.</summary>
        Public Sub ParsePath(ByVal path As String, ByRef server As String, ByRef port As Integer, ByRef dn As String)
            Dim m As Match = Regex.Match(If(path, ""), "^(?:LDAP://)?(?:([^/=:]*)(?::(\d+))?/)?(.*)$", RegexOptions.IgnoreCase)
            server = If(m.Groups(1).Success, m.Groups(1).Value, Configuration.ConfigurationManager.AppSettings("LdapServer"))
            If String.IsNullOrEmpty(server) Then server = "localhost"
            port = If(m.Groups(2).Success, CInt(m.Groups(2).Value), LdapConnection.DEFAULT_PORT)
            dn = m.Groups(3).Value
        End Sub

        ''' <summary>The path's "LDAP://" or "LDAP://server/" part, for building other paths.</summary>
        Public Function PathPrefix(ByVal path As String) As String
            Dim m As Match = Regex.Match(If(path, ""), "^LDAP://([^/=]*/)?", RegexOptions.IgnoreCase)
            Return "LDAP://" & m.Groups(1).Value
        End Function

        ''' <summary>Splits a DN into its first RDN and its parent's DN, honouring escaped commas.</summary>
        Public Sub SplitDn(ByVal dn As String, ByRef rdn As String, ByRef parent As String)
            Dim i As Integer = 0
            While i < dn.Length AndAlso dn(i) <> ","c
                If dn(i) = "\"c Then i += 1
                i += 1
            End While
            rdn = dn.Substring(0, Math.Min(i, dn.Length))
            parent = If(i < dn.Length, dn.Substring(i + 1), "")
        End Sub

        ''' <summary>A connection bound as the user, made on first use. A bare account name binds
        ''' as name@domain, the domain taken from the DN's DC= parts.</summary>
        Public Function Connect(ByVal path As String, ByVal user As String, ByVal password As String) As LdapConnection
            Dim server As String = Nothing, port As Integer, dn As String = Nothing
            ParsePath(path, server, port, dn)
            Dim bindName As String = If(user, "")
            If bindName <> "" AndAlso bindName.IndexOfAny("@\=".ToCharArray()) < 0 Then
                bindName &= "@" & String.Join(".", Regex.Matches(dn, "DC=([^,]+)", RegexOptions.IgnoreCase).Cast(Of Match).Select(Function(m) m.Groups(1).Value))
            End If
            Dim key As String = server & ":" & port & vbLf & bindName & vbLf & password
            Dim conn As LdapConnection = Nothing
            If connections.TryGetValue(key, conn) AndAlso conn.Connected Then Return conn
            conn = New LdapConnection()
            Try
                conn.Connect(server, port)
                conn.Bind(LdapConnection.Ldap_V3, bindName, If(password, ""))
            Catch ex As LdapException
                Throw Failure(ex)
            End Try
            connections(key) = conn
            Return conn
        End Function

        ''' <summary>The exception ADSI would raise, with what the server said.</summary>
        Public Function Failure(ByVal ex As LdapException) As Exception
            Return New COMException(Trim(ex.Message & " " & ex.LdapErrorMessage), ex)
        End Function

        ''' <summary>Runs a search, reading every entry and skipping referrals.</summary>
        Public Function Search(ByVal conn As LdapConnection, ByVal dn As String, ByVal scope As Integer, ByVal filter As String, ByVal attrs() As String) As List(Of LdapEntry)
            Dim found As New List(Of LdapEntry)
            Try
                Dim results As LdapSearchResults = conn.Search(dn, scope, filter, attrs, False)
                While results.hasMore()
                    Try
                        found.Add(results.next())
                    Catch ex As LdapReferralException
                    End Try
                End While
            Catch ex As LdapException
                Throw Failure(ex)
            End Try
            Return found
        End Function

        ''' <summary>The syntax OID of each attribute, read once per server from its subschema.</summary>
        Public Function SyntaxOf(ByVal conn As LdapConnection, ByVal attr As String) As String
            Dim syntaxes As Dictionary(Of String, String) = Nothing
            If Not schemas.TryGetValue(conn.Host, syntaxes) Then
                syntaxes = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim rootDse As LdapEntry = Search(conn, "", LdapConnection.SCOPE_BASE, "(objectClass=*)", {"subschemaSubentry"})(0)
                Dim schemaDn As String = rootDse.getAttribute("subschemaSubentry").StringValue
                Dim types As LdapAttribute = Search(conn, schemaDn, LdapConnection.SCOPE_BASE, "(objectClass=*)", {"attributeTypes"})(0).getAttribute("attributeTypes")
                For Each definition As String In types.StringValueArray
                    Dim m As Match = Regex.Match(definition, "NAME '([^']+)'.*SYNTAX '?([0-9.]+)")
                    If m.Success Then syntaxes(m.Groups(1).Value) = m.Groups(2).Value
                Next
                schemas(conn.Host) = syntaxes
            End If
            Dim syntax As String = Nothing
            syntaxes.TryGetValue(attr, syntax)
            Return syntax
        End Function

        ''' <summary>An attribute's values typed as ADSI gives them; Large Integer values as Long
        ''' (search results) or as IADsLargeInteger objects (entries).</summary>
        Public Function ValuesOf(ByVal conn As LdapConnection, ByVal attr As LdapAttribute, ByVal largeAsObject As Boolean) As List(Of Object)
            Dim values As New List(Of Object)
            Dim syntax As String = SyntaxOf(conn, attr.Name)
            If syntax = SyntaxOctets OrElse syntax = SyntaxSecurityDescriptor Then
                For Each raw As SByte() In attr.ByteValueArray
                    Dim bytes(raw.Length - 1) As Byte
                    Buffer.BlockCopy(raw, 0, bytes, 0, raw.Length)
                    values.Add(bytes)
                Next
                Return values
            End If
            For Each text As String In attr.StringValueArray
                Select Case syntax
                    Case SyntaxInteger : values.Add(Integer.Parse(text, CultureInfo.InvariantCulture))
                    Case SyntaxBoolean : values.Add(String.Equals(text, "TRUE", StringComparison.OrdinalIgnoreCase))
                    Case SyntaxTime : values.Add(DateTime.ParseExact(text.Substring(0, 14), "yyyyMMddHHmmss", CultureInfo.InvariantCulture))
                    Case SyntaxLargeInteger
                        Dim number As Long = Long.Parse(text, CultureInfo.InvariantCulture)
                        values.Add(If(largeAsObject, CObj(New LargeInteger(number)), number))
                    Case Else : values.Add(text)
                End Select
            Next
            Return values
        End Function

        ''' <summary>An LDAP attribute holding the values in the form the server takes.</summary>
        Public Function ToAttribute(ByVal name As String, ByVal values As IEnumerable) As LdapAttribute
            Dim attr As New LdapAttribute(name)
            For Each value As Object In values
                If TypeOf value Is Byte() Then
                    Dim bytes As Byte() = value
                    Dim raw(bytes.Length - 1) As SByte
                    Buffer.BlockCopy(bytes, 0, raw, 0, bytes.Length)
                    attr.addValue(raw)
                ElseIf TypeOf value Is ActiveDs.IADsLargeInteger Then
                    attr.addValue(LargeInteger.ToLong(value).ToString(CultureInfo.InvariantCulture))
                ElseIf TypeOf value Is Boolean Then
                    attr.addValue(If(CBool(value), "TRUE", "FALSE"))
                ElseIf TypeOf value Is DateTime Then
                    attr.addValue(CDate(value).ToString("yyyyMMddHHmmss.0Z", CultureInfo.InvariantCulture))
                Else
                    attr.addValue(Convert.ToString(value, CultureInfo.InvariantCulture))
                End If
            Next
            Return attr
        End Function
    End Module

    ''' <summary>Stands in for the COM object through which ADSI hands out Large Integer values;
    ''' like that object it reports itself as "System.__ComObject".</summary>
    Friend Class LargeInteger
        Implements ActiveDs.IADsLargeInteger

        Public Sub New(ByVal value As Long)
            HighPart = CInt(value >> 32)
            LowPart = CInt((value And &HFFFFFFFFL) - If((value And &H80000000L) <> 0, &H100000000L, 0L))
        End Sub

        Public ReadOnly Property HighPart As Integer Implements ActiveDs.IADsLargeInteger.HighPart
        Public ReadOnly Property LowPart As Integer Implements ActiveDs.IADsLargeInteger.LowPart

        ''' <summary>The number held by a Large Integer object, or by a Long, Integer or String.</summary>
        Public Shared Function ToLong(ByVal value As Object) As Long
            If TypeOf value Is ActiveDs.IADsLargeInteger Then
                Return CLng(value.HighPart) << 32 Or (value.LowPart And &HFFFFFFFFL)
            End If
            Return Convert.ToInt64(value, CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function ToString() As String
            Return "System.__ComObject"
        End Function
    End Class
End Namespace
