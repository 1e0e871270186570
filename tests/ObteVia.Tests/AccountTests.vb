''' <summary>
''' Creating an account and logging in through the login window, against the MariaDB server and the
''' NASA API stand-in that ./run starts, with the sample key DEMO_KEY.
''' </summary>
Public Class AccountTests
    ''' <summary>
    ''' Sample key that every registration here stores; the login tests expect the NASA key check to
    ''' accept it and the form to hold it afterwards.
    ''' </summary>
    Private Const Key As String = "DEMO_KEY"
    Private Const Secret As String = "s3nha-Forte"

    ''' <summary>
    ''' The letter u plus the first 12 of a fresh GUID's 32 hex digits makes a 13-character name, so
    ''' runs against the same database don't hit the taken-name check.
    ''' </summary>
    Private Shared Function NewName() As String
        Return "u" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Private Shared Function Shown() As ObteVia.ValreliaLoginFrm
        Dim login As New ObteVia.ValreliaLoginFrm()
        login.Show()
        Return login
    End Function

    ''' <summary>The text of the message box that the login window last showed.</summary>
    Private Shared Function Message() As String
        ' Reads the default AstroMessageBox instance from My.Forms; callers compare with
        ' StartsWith because a message can carry more text after its fixed opening.
        Return Global.ObteVia.My.MyProject.Forms.AstroMessageBox.MessageLabel.Text
    End Function

    ''' <summary>
    ''' Walks the two-step form: the create-account label opens the account fields, the first
    ''' RegisterButtonLabel click moves to the API key step and the second submits; it returns once
    ''' the rocket hides, when the async checks end.
    ''' </summary>
    Private Shared Sub Register(ByVal login As ObteVia.ValreliaLoginFrm, ByVal name As String, ByVal email As String, ByVal apiKey As String)
        Ui.Click(login.AccountCreateButtonLabel)
        login.UsernameOrEmail.Text = name
        login.Password.Text = Secret
        login.Email.Text = email
        Ui.Click(login.RegisterButtonLabel)
        login.ApiKey.Text = apiKey
        Ui.Click(login.RegisterButtonLabel)
        Ui.WaitUntil(Function() Not login.RocketAnim.Visible)
    End Sub

    ''' <summary>Logs in, and tells whether the rocket was flying while the login went on.</summary>
    Private Shared Function SignIn(ByVal login As ObteVia.ValreliaLoginFrm, ByVal nameOrEmail As String, ByVal password As String) As Boolean
        login.UsernameOrEmail.Text = nameOrEmail
        login.Password.Text = password
        Ui.Click(login.LoginButtonLabel)
        ' Sampled right after the click, before any message is pumped, so it sees the rocket
        ' flying while the async login waits.
        Dim flying = login.RocketAnim.Visible AndAlso login.RocketAnim.AnimTimer.Enabled
        Ui.WaitUntil(Function() Not login.RocketAnim.Visible)
        Return flying
    End Function

    Private Shared Function Query(ByVal login As ObteVia.ValreliaLoginFrm, ByVal sql As String, ByVal name As String) As Object
        Using command As New MySql.Data.MySqlClient.MySqlCommand(sql, login.mysqlConn)
            command.Parameters.AddWithValue("@nome", name)
            Return command.ExecuteScalar()
        End Using
    End Function

    <Fact>
    Public Sub CreateAccountStoresTheHashedPassword()
        Ui.Run(
            Sub()
                Dim login = Shown()
                Dim name = NewName()
                Register(login, name, name & "@exemplo.com.br", Key)
                Assert.StartsWith("Conta criada com sucesso.", Message())
                Assert.Equal("Acesse sua conta", login.ActionLabel.Text)
                ' Expected column value: SHA-256 of the password's UTF-8 bytes as 64 uppercase hex
                ' digits, since BitConverter writes pairs like AB-CD and Replace drops the dashes.
                Dim hash = BitConverter.ToString(Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(Secret))).Replace("-", "")
                Assert.Equal(hash, Query(login, "SELECT senha FROM usuarios WHERE nome=@nome", name))
                Assert.Equal(Key, Query(login, "SELECT apiKey FROM usuarios WHERE nome=@nome", name))
                login.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub LogInWithNameOrEmailOpensTheMainWindow()
        Dim name = NewName()
        ' Registers once in its own Ui.Run, so the login by name and the login by email hit one
        ' account, each in a new window.
        Ui.Run(Sub() Register(Shown(), name, name & "@exemplo.com", Key))
        For Each nameOrEmail In {name, name & "@exemplo.com"}
            Ui.Run(
                Sub()
                    Dim login = Shown()
                    Assert.True(SignIn(login, nameOrEmail, Secret))
                    ' A good login hides the login form, opens the default main window and keeps
                    ' the account's key and a nonzero user id on the form.
                    Assert.False(login.Visible)
                    Assert.True(Global.ObteVia.My.MyProject.Forms.ValreliaMainFrm.Visible)
                    Assert.Equal(Key, login.nasaApiKey)
                    Assert.True(login.userId > 0UI)
                    Global.ObteVia.My.MyProject.Forms.ValreliaMainFrm.Close()
                    login.Close()
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub RegistrationErrorsReturnToTheAccountForm()
        Ui.Run(
            Sub()
                Dim login = Shown()
                Dim taken = NewName()
                Register(login, taken, taken & "@exemplo.com", Key)

                ' Same name with another email is refused, and the form stays on the account step,
                ' not the key step.
                Register(login, taken, "outro@exemplo.com", Key)
                Assert.StartsWith("Nome de usuário ou email já em uso.", Message())
                Assert.Equal("Crie sua conta", login.ActionLabel.Text)
                Assert.Equal("Adicionar chave de API", login.RegisterButtonLabel.Text)

                Dim sameEmail = NewName()
                Register(login, sameEmail, taken & "@exemplo.com", Key)
                Assert.StartsWith("Nome de usuário ou email já em uso.", Message())

                Dim refused = NewName()
                ' A key the API does not accept stops registration before any row is written.
                Register(login, refused, refused & "@exemplo.com", "NOT_A_NASA_KEY")
                Assert.StartsWith("Chave de API da Nasa inválida ou esgotada.", Message())
                Assert.Equal("Crie sua conta", login.ActionLabel.Text)

                Dim badEmail = NewName()
                Register(login, badEmail, "sem-arroba.com", Key)
                Assert.StartsWith("Endereço de email inválido.", Message())
                Assert.Equal("Crie sua conta", login.ActionLabel.Text)
                ' COUNT(*) comes back as a 64-bit integer, hence CLng and 0L; none of the refused
                ' attempts may leave a row.
                For Each rejected In {sameEmail, refused, badEmail}
                    Assert.Equal(0L, CLng(Query(login, "SELECT COUNT(*) FROM usuarios WHERE nome=@nome", rejected)))
                Next
                login.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub LoginErrorsReturnToTheLoginForm()
        Ui.Run(
            Sub()
                Dim login = Shown()
                Dim name = NewName()
                Register(login, name, name & "@exemplo.com", Key)

                SignIn(login, name, "senha-errada")
                Assert.StartsWith("Usuário inválido", Message())
                Assert.Equal("Acesse sua conta", login.ActionLabel.Text)
                Assert.False(login.RocketAnim.AnimTimer.Enabled)

                ' Swaps the stored key for one the API refuses, so the password passes and only
                ' the key check fails.
                Query(login, "UPDATE usuarios SET apiKey='REVOKED_KEY' WHERE nome=@nome", name)
                SignIn(login, name, Secret)
                Assert.StartsWith("A chave de API da Nasa fornecida é inválida ou está esgotada.", Message())
                Assert.True(login.Visible)
                Assert.Equal("Acesse sua conta", login.ActionLabel.Text)
                login.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub LoginWithoutTheDatabaseShowsTheConnectionError()
        Dim settings = Global.ObteVia.My.MySettings.Default
        ' Kept to restore in Finally, so later tests, which run one at a time, get the shipped
        ' connection setting back.
        Dim shipped = settings("ConnectionString")
        Dim unreachable = Text.Encoding.UTF8.GetBytes("server=localhost;port=1;database=obtevia;user id=obtevia;password=obtevia")
        ' Port 1 has no database listening; the plain connection string is written as Base64 of
        ' its Base64, the form this setting is kept in.
        settings("ConnectionString") = Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(Convert.ToBase64String(unreachable)))
        Try
            Ui.Run(
                Sub()
                    Dim login = Shown()
                    SignIn(login, "ninguem", Secret)
                    ' Only the fixed part up to 0x is compared, since the hex code that follows
                    ' depends on the failure.
                    Assert.StartsWith("A conexão com o banco de dados falhou. " & vbCrLf & "Código: 0x", Message())
                    Assert.Equal("Acesse sua conta", login.ActionLabel.Text)
                    login.Close()
                End Sub)
        Finally
            settings("ConnectionString") = shipped
        End Try
    End Sub

    <Fact>
    Public Sub EmailAddressCheckRules()
        Ui.Run(
            Sub()
                Dim login As New ObteVia.ValreliaLoginFrm()
                For Each good In {"ana@exemplo.com", "ana.maria-s_1@sub.exemplo.com.br", "Jo@x1.org"}
                    Assert.True(login.EmailAddressCheck(good), good)
                Next
                ' No @; a local part that starts with a digit, is one letter long or ends with a dot; a
                ' domain without a dot; a top-level domain with a digit or ending with a dot.
                For Each bad In {"ana.exemplo.com", "1ana@exemplo.com", "a@exemplo.com", "ana.@exemplo.com", "ana@exemplo", "ana@exemplo.c0m", "ana@exemplo.com."}
                    Assert.False(login.EmailAddressCheck(bad), bad)
                Next
            End Sub)
    End Sub
End Class
