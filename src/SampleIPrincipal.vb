Imports System
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports Microsoft.VisualBasic.ApplicationServices
Imports ClientManager.basZEBRA

''' <summary>
''' Custom identity and principal that check a login against tblUSER in the SQLite file named by
''' CURRENTDB. Constructing SampleIPrincipal builds a SampleIIdentity. Its constructor compares a
''' salted SHA-1 hash of the password with the stored one and, on success, keeps the name and takes
''' Administrator or Guest from the 権限 column. All three columns come from GetUSER, which runs its
''' own query on each call. IsInRole then compares a role name with the text of that BuiltInRole.
''' </summary>
Public Class SampleIIdentity
    Implements IIdentity

    Private nameValue As String
    Private authenticatedValue As Boolean
    ''' <summary>
    ''' Set only by the constructor, and only to Administrator or Guest.
    ''' </summary>
    Private roleValue As BuiltInRole

    Public ReadOnly Property AuthenticationType() As String _
            Implements System.Security.Principal.IIdentity.AuthenticationType
        Get
            Return "Custom Authentication"
        End Get
    End Property

    Public ReadOnly Property IsAuthenticated() As Boolean _
            Implements System.Security.Principal.IIdentity.IsAuthenticated
        Get
            Return Me.authenticatedValue
        End Get
    End Property

    Public ReadOnly Property Name() As String _
            Implements System.Security.Principal.IIdentity.Name
        Get
            Return Me.nameValue
        End Get
    End Property

    Public ReadOnly Property Role() As BuiltInRole
        Get
            Return Me.roleValue
        End Get
    End Property

    Public Sub New(ByVal name As String, ByVal password As String)
        If Me.IsValidNameAndPassword(name, password) = True Then
            Me.nameValue = name
            Me.authenticatedValue = True

            ' Val reads leading digits, so "1" gives Administrator, while an empty or non-numeric
            ' value gives 0 and Guest.
            If Val(GetUSER("権限", name)) = 1 Then
                Me.roleValue = BuiltInRole.Administrator
            Else
                Me.roleValue = BuiltInRole.Guest
            End If
        Else
            ' A failed check leaves an unauthenticated identity with an empty name and the Guest
            ' role.
            Me.nameValue = ""
            Me.authenticatedValue = False
            Me.roleValue = BuiltInRole.Guest
        End If

    End Sub

    Public Function IsValidNameAndPassword(ByVal username As String, _
        ByVal password As String) As Boolean
        Dim hash As String = Me.GetHashedPassword(username)
        Dim s As String = Me.GetSalt(username)
        ' The stored salt goes before the password, whose outer spaces are trimmed; the user name
        ' is not trimmed before the lookup.
        Dim pw As String = s & Trim(password)
        ' Encoding.Unicode gives UTF-16 little-endian bytes, so the stored hash matches only if it
        ' was computed over the same encoding.
        Dim pwBytes() As Byte = System.Text.Encoding.Unicode.GetBytes(pw)
        Dim sha1 As New SHA1CryptoServiceProvider()
        Dim sha1Hash As Byte() = sha1.ComputeHash(pwBytes)
        Dim sha1Str As String = System.Convert.ToBase64String(sha1Hash)

        ' SHA-1 yields 20 bytes, which Base64 writes as 28 characters, and the comparison is exact
        ' and case-sensitive; when the stored hash could not be read, GetUSER returns "" and no
        ' digest equals it.
        Return (sha1Str = hash)
    End Function

    Private Function GetHashedPassword(ByVal username As String) As String
        Return GetUSER("PWハッシュ", username)
    End Function
    Private Function GetSalt(ByVal username As String) As String
        Return GetUSER("ソルト", username)
    End Function

    Private Function GetUSER(FLD As String, UID As String) As String
        Dim Error_Message As String = ""
        Dim Error_Code As Long = 0
        Dim strSQL As String = ""
        Dim drRESULT As System.Data.SQLite.SQLiteDataReader = Nothing
        Dim RV As String = ""

        Try
            strSQL = " SELECT"
            strSQL += "  tblUSER.ログインID,"
            strSQL += "  tblUSER.PWハッシュ,"
            strSQL += "  tblUSER.ソルト,"
            strSQL += "  tblUSER.権限"
            strSQL += " FROM"
            strSQL += "  tblUSER"
            strSQL += " WHERE"
            ' Single quotes are doubled so the name stays inside the literal, e.g. O'Neil becomes
            ' O''Neil.
            strSQL += "  tblUSER.ログインID='" & Replace(UID, "'", "''") & "';"

            ' On failure the error is shown and "" is returned.
            If ZDLL.getDataReaderSQLite(CURRENTDB, strSQL, drRESULT, Error_Message, Error_Code) = False Then
                '失敗
                MessageBox.Show(Error_Code & vbCr & Error_Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                If drRESULT IsNot Nothing Then drRESULT.Close()
                GoTo FIN
            End If

            ' Only the first matching row is read; with no row, or a NULL in column FLD, reading
            ' or converting throws and the Catch returns "".
            drRESULT.Read()
            RV = CType(drRESULT(FLD), String)
            drRESULT.Close()
        Catch ex As Exception
            If drRESULT IsNot Nothing Then drRESULT.Close()
            RV = ""
        End Try
FIN:
        Return RV
    End Function

End Class

Public Class SampleIPrincipal
    Implements IPrincipal

    Private identityValue As SampleIIdentity


    Public ReadOnly Property Identity() As System.Security.Principal.IIdentity _
            Implements System.Security.Principal.IPrincipal.Identity
        Get
            Return Me.identityValue
        End Get
    End Property

    Public Function IsInRole(ByVal role As String) As Boolean _
            Implements System.Security.Principal.IPrincipal.IsInRole
        ' Exact, case-sensitive comparison with the enum name, so only "Administrator" or "Guest"
        ' can match and "administrator" does not.
        Return role = Me.identityValue.Role.ToString()
    End Function

    Public Sub New(ByVal name As String, ByVal password As String)
        Me.identityValue = New SampleIIdentity(name, password)
    End Sub

End Class
