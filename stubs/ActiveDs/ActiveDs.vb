' Stand-in for the Active DS type library's interop types (namespace ActiveDs), which exist
' only on Windows. It holds just the types and members that ADTOOL_PRO calls; the
' System.DirectoryServices stand-in in stubs/DirectoryServices hands out objects of these types.
Namespace ActiveDs

    Public Interface IADsLargeInteger
        ReadOnly Property HighPart As Integer
        ReadOnly Property LowPart As Integer
    End Interface

    Public Interface IADsUser
    End Interface

    Public Interface IADsSecurityDescriptor
        ReadOnly Property DiscretionaryAcl As Object
    End Interface

    Public Interface IADsAccessControlList
        Inherits System.Collections.IEnumerable
    End Interface

    Public Interface IADsAccessControlEntry
        ReadOnly Property Trustee As String
        ReadOnly Property ObjectType As String
        Property AceType As Integer
    End Interface

    Public Enum ADS_GROUP_TYPE_ENUM
        ADS_GROUP_TYPE_GLOBAL_GROUP = 2
        ADS_GROUP_TYPE_DOMAIN_LOCAL_GROUP = 4
        ADS_GROUP_TYPE_UNIVERSAL_GROUP = 8
        ADS_GROUP_TYPE_SECURITY_ENABLED = &H80000000
    End Enum
End Namespace
