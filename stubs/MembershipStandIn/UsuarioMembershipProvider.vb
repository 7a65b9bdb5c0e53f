' Stand-in for the SQL Server membership store (SqlMembershipProvider) that Login and contrasena ask through
' Membership.ValidateUser; that store needs SQL Server, which can't run here. This provider answers from the
' program's own Usuario row, with the same check Login makes itself: the user exists and its password equals
' Crypto.Encriptar(password, login). Every other membership operation is not supported.
Imports System.Collections.Specialized
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Namespace MembershipStandIn

    Public Class UsuarioMembershipProvider
        Inherits MembershipProvider

        Public Overrides Sub Initialize(ByVal name As String, ByVal config As NameValueCollection)
            MyBase.Initialize(name, config)
        End Sub

        Public Overrides Function ValidateUser(ByVal username As String, ByVal password As String) As Boolean
            Dim servicio As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
            Dim usuario As DsUsuario = servicio.ConsultarUsuarioPorLogin(username)
            If usuario.TblUsuario.Count = 0 OrElse usuario.TblUsuario(0).IspasswordNull() Then Return False
            Return usuario.TblUsuario(0).password = Com.Alvozo.Comunes.Crypto.Encriptar(password, username)
        End Function

        Public Overrides Property ApplicationName As String = "/"

        Public Overrides ReadOnly Property EnablePasswordReset As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property EnablePasswordRetrieval As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property MaxInvalidPasswordAttempts As Integer
            Get
                Return Integer.MaxValue
            End Get
        End Property

        Public Overrides ReadOnly Property MinRequiredNonAlphanumericCharacters As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property MinRequiredPasswordLength As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordAttemptWindow As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordFormat As MembershipPasswordFormat
            Get
                Return MembershipPasswordFormat.Hashed
            End Get
        End Property

        Public Overrides ReadOnly Property PasswordStrengthRegularExpression As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property RequiresQuestionAndAnswer As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides ReadOnly Property RequiresUniqueEmail As Boolean
            Get
                Return False
            End Get
        End Property

        Public Overrides Function ChangePassword(ByVal username As String, ByVal oldPassword As String, ByVal newPassword As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function ChangePasswordQuestionAndAnswer(ByVal username As String, ByVal password As String, ByVal newPasswordQuestion As String, ByVal newPasswordAnswer As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function CreateUser(ByVal username As String, ByVal password As String, ByVal email As String, ByVal passwordQuestion As String, ByVal passwordAnswer As String, ByVal isApproved As Boolean, ByVal providerUserKey As Object, ByRef status As MembershipCreateStatus) As MembershipUser
            Throw New NotSupportedException()
        End Function

        Public Overrides Function DeleteUser(ByVal username As String, ByVal deleteAllRelatedData As Boolean) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersByEmail(ByVal emailToMatch As String, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function

        Public Overrides Function FindUsersByName(ByVal usernameToMatch As String, ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetAllUsers(ByVal pageIndex As Integer, ByVal pageSize As Integer, ByRef totalRecords As Integer) As MembershipUserCollection
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetNumberOfUsersOnline() As Integer
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetPassword(ByVal username As String, ByVal answer As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overloads Overrides Function GetUser(ByVal username As String, ByVal userIsOnline As Boolean) As MembershipUser
            Throw New NotSupportedException()
        End Function

        Public Overloads Overrides Function GetUser(ByVal providerUserKey As Object, ByVal userIsOnline As Boolean) As MembershipUser
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetUserNameByEmail(ByVal email As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function ResetPassword(ByVal username As String, ByVal answer As String) As String
            Throw New NotSupportedException()
        End Function

        Public Overrides Function UnlockUser(ByVal userName As String) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Overrides Sub UpdateUser(ByVal user As MembershipUser)
            Throw New NotSupportedException()
        End Sub
    End Class

End Namespace
