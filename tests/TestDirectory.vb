Imports System.DirectoryServices
Imports ADTOOL_PRO

''' <summary>
''' The Samba DC the tests run against, and the steps they share: the program's log-on values,
''' objects made for a test and read back through the directory, and driving the forms.
''' </summary>
Public Module TestDirectory
    Public Const Domain As String = "localdomain.com"
    Public Const RootDn As String = "DC=localdomain,DC=com"
    Public Const Account As String = "administrator@localdomain.com"
    Public ReadOnly Password As String = If(Environment.GetEnvironmentVariable("SAMBA_DC_PASSWORD"), "Adtool#Pass1")

    ''' <summary>Sets the module values that frmMain's start (the log paths) and 接続 set.</summary>
    Public Sub LogOn()
        Dim dir As String = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        pub_strLogPath = dir & "\NormalLog.csv"
        pub_strErrPath = dir & "\ErrLog.csv"
        pub_strAccount = Account
        pub_strPassword = Password
        pub_strRootAdsPath = RootDn
        pub_strRootDomainPath = Domain
    End Sub

    ''' <summary>Creates an object for a test's setup; returns its DN.</summary>
    Public Function Create(ByVal parentDn As String, ByVal rdn As String, ByVal schemaClass As String, ByVal ParamArray attributes() As String) As String
        Using parent As New DirectoryEntry("LDAP://" & parentDn, Account, Password)
            Dim child As DirectoryEntry = parent.Children.Add(rdn, schemaClass)
            For i As Integer = 0 To attributes.Length - 1 Step 2
                child.Properties(attributes(i)).Add(attributes(i + 1))
            Next
            child.CommitChanges()
        End Using
        Return rdn & "," & parentDn
    End Function

    ''' <summary>The object as the directory holds it now.</summary>
    Public Function Read(ByVal dn As String) As DirectoryEntry
        Dim entry As New DirectoryEntry("LDAP://" & dn, Account, Password)
        entry.RefreshCache()
        Return entry
    End Function

    Public Function Exists(ByVal dn As String) As Boolean
        Try
            Read(dn)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Shows a form and lets its Shown handler run.</summary>
    Public Sub ShowAndWait(ByVal form As Form)
        form.Show()
        For i As Integer = 1 To 10
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Calls one of a form's private event handlers.</summary>
    Public Sub CallHandler(ByVal form As Form, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>frmMain, shown and connected through 接続.</summary>
    Public Function ConnectedMain(Optional ByVal pass As String = Nothing) As frmMain
        Dim main As New frmMain
        ShowAndWait(main)
        main.txtDomain.Text = Domain
        main.txtAccount.Text = Account
        main.txtPassword.Text = If(pass, Password)
        main.cmdConect.PerformClick()
        Return main
    End Function

    ''' <summary>Opens and closes frmMain's context menu over a control, as a right click does
    ''' (under Mono the click names the control before the menu opens).</summary>
    Public Sub OpenMenuOn(ByVal main As frmMain, ByVal control As Control)
        GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.cmsMenu, {control})
        main.cmsMenu.Show(control, New Drawing.Point(1, 1))
        Application.DoEvents()
        main.cmsMenu.Close()
    End Sub

    ''' <summary>The tree node with the given text below a node (or among the roots).</summary>
    Public Function NodeNamed(ByVal nodes As TreeNodeCollection, ByVal text As String) As TreeNode
        Return nodes.Cast(Of TreeNode).First(Function(n) n.Text = text)
    End Function
End Module

''' <summary>A test with its own OU under the domain root, removed afterwards.</summary>
<Apartment(Threading.ApartmentState.STA)>
Public MustInherit Class DirectoryTest
    Protected TestOu As String
    Protected TestOuName As String

    <SetUp>
    Public Sub MakeTestOu()
        LogOn()
        TestOuName = "T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        TestOu = Create(RootDn, "OU=" & TestOuName, "organizationalUnit")
    End Sub

    <TearDown>
    Public Sub RemoveTestOu()
        Using entry As New DirectoryEntry("LDAP://" & TestOu, Account, Password)
            entry.DeleteTree()
        End Using
    End Sub
End Class
