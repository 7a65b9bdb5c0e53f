Imports Com.Alvozo.Comunes

''' <summary>The password check of the Login page, through the code it calls.</summary>
Public Class LoginTests

    <Fact>
    Public Sub ContrasenaSeGuardaComoLaCompruebaLogin()
        ' Login compares Usuario.password with Crypto.Encriptar(password, login): MD5 of password & login, in Base64.
        Dim esperado As String = Convert.ToBase64String(System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes("secretoadmin")))
        Assert.Equal(esperado, Crypto.Encriptar("secreto", "admin"))
        Assert.NotEqual(Crypto.Encriptar("secreto", "admin"), Crypto.Encriptar("secreto", "otro"))
    End Sub

End Class
