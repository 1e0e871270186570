' Runs a borderless login and registration window that checks users against a MySQL table of
' accounts and then opens the main form. All four screens (login, register, API key entry, loading
' animation) share one set of controls, and LoadForm switches between them by showing or hiding
' each control. Login and registration share one connection, opened lazily by whichever button
' handler runs first and then reused. Registration takes two clicks, tracked by bRegFlag: the
' first shows the API key screen, and the second runs the duplicate check, the key check, the
' email format check and the insert, in that order. Each failing path shows a message box, resets
' the flag and returns to a screen.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography
Imports System.Net
Public Class ValreliaLoginFrm
    'Database connector
    Public mysqlConn As New MySqlConnection
    ''' <summary>
    ''' Copied from the matched account row by DoLogin just before the main form is shown, so it
    ''' holds a value only after a successful login.
    ''' </summary>
    Public nasaApiKey As String = String.Empty
    ''' <summary>
    ''' Filled from the row's id column alongside nasaApiKey; it stays 0 until a login succeeds.
    ''' </summary>
    Public userId As UInteger = 0

    'NasaAPI checker
    Public Class NasaApiChecker
        Inherits Nasa.NasaConnection

        ''' <summary>
        ''' Hands the key and the protocol choice straight to the base constructor; the nested class
        ''' adds no members of its own.
        ''' </summary>
        Public Sub New(ByVal apiKey As String, ByVal secureProtocolType As SecurityProtocolType)
            MyBase.New(apiKey, secureProtocolType)
        End Sub
    End Class

    ''' <summary>
    ''' Win32 message for a mouse press on the non-client area; sent together with HT_CAPTION, it
    ''' makes Windows treat a press as if it were on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HT_CAPTION As Integer = &H2

    ''' <summary>
    ''' Win32 interop used only by the drag handler below.
    ''' </summary>
    <DllImport("USER32.DLL", EntryPoint:="SendMessage")> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    <DllImport("USER32.DLL", EntryPoint:="ReleaseCapture")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Lets the borderless window be dragged by its top strip or its name label, through the native
    ''' move loop.
    ''' </summary>
    Private Sub TopContainer_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ValreliaName.MouseDown, TopContainer.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Make form draggable
            ReleaseCapture()
            SendMessage(Handle, WM_NCLBUTTONDOWN, HT_CAPTION, 0)
        End If
    End Sub

    'Create opacity
    Private Sub SetImageOpacity(ByRef image_ As Image, ByVal opacity As Double)
        Try
            'create a Bitmap the size of the image provided  
            Dim bmp As New Bitmap(image_.Width, image_.Height)

            'create a graphics object from the image  
            Using g = Graphics.FromImage(bmp)

                'create a color matrix object  
                Dim colormatrix As New System.Drawing.Imaging.ColorMatrix()

                'set the opacity  
                colormatrix.Matrix33 = CType(opacity, Single)

                'create image attributes  
                Dim imgAttribute As New System.Drawing.Imaging.ImageAttributes()

                'set the color(opacity) of the image  
                imgAttribute.SetColorMatrix(colormatrix, System.Drawing.Imaging.ColorMatrixFlag.[Default], System.Drawing.Imaging.ColorAdjustType.Bitmap)

                'now draw the image  
                g.DrawImage(image_, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, image_.Width, image_.Height, _
                        GraphicsUnit.Pixel, imgAttribute)
            End Using
            ' Assigned only after drawing has finished and the Graphics has been disposed, so a
            ' failure leaves the argument untouched.
            image_ = bmp
        Catch ex As Exception

        End Try
    End Sub

    'Herein begins the UI setup
    Private Sub ValreliaLoginFrm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set some options
        Me.SetStyle(ControlStyles.UserPaint Or _
                    ControlStyles.AllPaintingInWmPaint Or _
                        ControlStyles.DoubleBuffer, True)
        ' Now the background looks clean
        BackColor = Color.FromArgb(30, 30, 30)
        ' Same RGB as the form background at alpha 85, so the panel tints whatever lies behind it.
        OpacityPanel.BackColor = Color.FromArgb(85, BackColor)
        TopContainer.BackColor = Color.FromArgb(100, 0, 0, 0)

        SetImageOpacity(ValreliaLogo.BackgroundImage, 0.8)

        UsernameOrEmail.BackColor = Color.FromArgb(65, 65, 65)
        Password.BackColor = Color.FromArgb(65, 65, 65)
        Email.BackColor = Color.FromArgb(65, 65, 65)
        ApiKey.BackColor = Color.FromArgb(65, 65, 65)
        ' The form opens on the login screen.
        LoadForm(1)
    End Sub

    'The main framework behind the main login form
    'Framework for the login and account creation button
    Private Sub LoginButton_MouseEnter(sender As Object, e As EventArgs) Handles LoginButton.MouseEnter, LoginButtonLabel.MouseEnter
        ' Hover keeps the button's RGB and drops alpha to 127; MouseLeave restores 255. Both
        ' handlers also handle the inner label, so moving onto the label keeps the effect.
        LoginButton.BackColor = Color.FromArgb(127, LoginButton.BackColor)
    End Sub

    Private Sub LoginButton_MouseLeave(sender As Object, e As EventArgs) Handles LoginButton.MouseLeave, LoginButtonLabel.MouseLeave
        LoginButton.BackColor = Color.FromArgb(255, LoginButton.BackColor)
    End Sub

    Private Sub AccountCreateButton_MouseEnter(sender As Object, e As EventArgs) Handles AccountCreateButton.MouseEnter, AccountCreateButtonLabel.MouseEnter
        AccountCreateButton.BackColor = Color.FromArgb(127, AccountCreateButton.BackColor)
    End Sub

    Private Sub AccountCreateButton_MouseLeave(sender As Object, e As EventArgs) Handles AccountCreateButton.MouseLeave, AccountCreateButtonLabel.MouseLeave
        AccountCreateButton.BackColor = Color.FromArgb(255, AccountCreateButton.BackColor)
    End Sub

    Private Sub RegisterButton_MouseEnter(sender As Object, e As EventArgs) Handles RegisterButton.MouseEnter, RegisterButtonLabel.MouseEnter
        RegisterButton.BackColor = Color.FromArgb(127, RegisterButton.BackColor)
    End Sub

    Private Sub RegisterButton_MouseLeave(sender As Object, e As EventArgs) Handles RegisterButton.MouseLeave, RegisterButtonLabel.MouseLeave
        RegisterButton.BackColor = Color.FromArgb(255, RegisterButton.BackColor)
    End Sub


    'Framework for the close and minimize buttons
    Private Sub CloseButton_MouseEnter(sender As Object, e As EventArgs) Handles CloseButton.MouseEnter
        ' The window buttons use translucent white on hover and go back to fully transparent, not
        ' to a stored color.
        CloseButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub CloseButton_MouseLeave(sender As Object, e As EventArgs) Handles CloseButton.MouseLeave
        CloseButton.BackColor = Color.Transparent
    End Sub

    Private Sub MinimizeButton_MouseEnter(sender As Object, e As EventArgs) Handles MinimizeButton.MouseEnter
        MinimizeButton.BackColor = Color.FromArgb(127, 255, 255, 255)
    End Sub

    Private Sub MinimizeButton_MouseLeave(sender As Object, e As EventArgs) Handles MinimizeButton.MouseLeave
        MinimizeButton.BackColor = Color.Transparent
    End Sub

    'Function performs login after input
    Private Async Function DoLogin() As Task
        ' A single parameter is compared with both columns, so the same field accepts either a
        ' user name or an email.
        Using usercheck As New MySqlCommand("SELECT * FROM usuarios WHERE (nome=@nomeOuEmail OR email=@nomeOuEmail) AND senha=@senha LIMIT 1", mysqlConn)
            usercheck.Parameters.AddWithValue("@nomeOuEmail", UsernameOrEmail.Text)
            usercheck.Parameters.AddWithValue("@senha", SHA256(Password.Text))
            Using reader As MySqlDataReader = Await usercheck.ExecuteReaderAsync
                Using matchingUser As New DataTable
                    ' Loading the rows into a DataTable reads the whole result, so the values used
                    ' below come from the table and not from the live reader.
                    matchingUser.Load(reader)
                    If matchingUser.Rows.Count > 0 Then
                        RocketAnim.Message = "Verificando chave de API..."
                        ' The key checked is the one saved with the account, not anything typed on
                        ' this screen.
                        Using nasachecker As New NasaApiChecker(matchingUser.Rows(0).Item("apiKey"), SecurityProtocolType.Tls12)
                            If Await nasachecker.IsValidApiKey Then
                                nasaApiKey = matchingUser.Rows(0).Item("apiKey")
                                userId = matchingUser.Rows(0).Item("id")
                                ' The login form is hidden rather than closed, because it is
                                ' passed as the owner when the main form is shown next.
                                Hide()
                                ValreliaMainEntryAfterLogin()
                            Else
                                AstroMessageBoxEx("A chave de API da Nasa fornecida é inválida ou está esgotada." & vbCrLf & "Por favor, tente mais tarde.")
                                LoadForm(1)
                                RocketAnim.StopAnim()
                            End If
                        End Using
                    Else
                        AstroMessageBoxEx("Usuário inválido, verifique se o email/nome de usuário ou senha inseridos são válidos.")
                        LoadForm(1)
                        RocketAnim.StopAnim()
                    End If
                End Using
            End Using
        End Using
    End Function

    'Create SHA256 encoded string for password
    Private Function SHA256(ByVal str As String) As String
        Dim SHA256Provider As New SHA256CryptoServiceProvider()
        Dim bytValue() As Byte
        Dim bytHash() As Byte
        Dim _SHA256 As String = String.Empty

        bytValue = System.Text.Encoding.UTF8.GetBytes(str)
        bytHash = SHA256Provider.ComputeHash(bytValue)
        For Each b In bytHash
            ' The X2 format already produces uppercase digits, so the ToUpper below leaves the
            ' text unchanged.
            _SHA256 += b.ToString("X2") ' build up the 2-digit hexadecimal
        Next
        SHA256 = _SHA256.ToUpper
    End Function

    'Message box ex
    Private Sub AstroMessageBoxEx(ByVal message As String)
        AstroMessageBox.Visible = False
        AstroMessageBox.Show(Me)
        If Location.X >= 0 And Location.Y >= 0 Then
            ' For example, a 400-wide form at X=100 with a 200-wide box gives 100 + (400-200)/2 =
            ' 200. The / yields a Double that becomes an Integer in the Point. Centering is
            ' skipped when the form's top-left corner has a negative coordinate, which leaves the
            ' box where it last was.
            AstroMessageBox.Location = New Point((Location.X + (Size.Width - AstroMessageBox.Size.Width) / 2), (Location.Y + (Size.Height - AstroMessageBox.Size.Height) / 2))
        End If
        AstroMessageBox.MessageLabel.Text = message
        AstroMessageBox.Visible = True
        AstroMessageBox.Activate()
    End Sub

    'Email address format check
    Public Function EmailAddressCheck(ByVal emailAddress As String) As Boolean
        Dim pattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub ValreliaMainEntryAfterLogin()
        ValreliaMainFrm.Show(Me)
    End Sub

    'Click to create account
    Private Sub AccountCreateButton_MouseDown(sender As Object, e As MouseEventArgs) Handles AccountCreateButton.MouseDown, AccountCreateButtonLabel.MouseDown
        ' Only the first step of registration; the flag is not set until the register button is
        ' clicked.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            LoadForm(2)
        End If
    End Sub

    'Registration await for account
    Private bRegFlag As Boolean = False
    Private Async Function DoRegister(ByVal _apiKey As String, ByVal _username As String, ByVal _email As String, ByVal _password As String) As Task
        'acquire both username and email to check for duplicates
        RocketAnim.Message = "Verificando disponibilidade de nome de usuário e email..."
        Dim userExists As Boolean = False
        ' Rejects the request when either the text in the user field or the given email already
        ' appears as a name or an email in any row.
        Using accountCheck As New MySqlCommand("SELECT * FROM usuarios WHERE (nome=@nomeOuEmail OR email=@nomeOuEmail OR nome=@email OR email=@email) LIMIT 1", mysqlConn)
            accountCheck.Parameters.AddWithValue("@nomeOuEmail", UsernameOrEmail.Text)
            accountCheck.Parameters.AddWithValue("@email", _email)
            ' The insert further down runs only after this reader's Using block has closed,
            ' because the connection cannot run a second command while a reader is still open on
            ' it.
            Using reader As MySqlDataReader = Await accountCheck.ExecuteReaderAsync
                Using _existingAccount As New DataTable
                    _existingAccount.Load(reader)
                    If _existingAccount.Rows.Count > 0 Then
                        AstroMessageBoxEx("Nome de usuário ou email já em uso." & vbCrLf & "Por favor, escolha outro email/nome de usuário e tente novamente.")
                        bRegFlag = False
                        LoadForm(2)
                        RocketAnim.StopAnim()
                        ' Exit Function still disposes the enclosing Using blocks.
                        Exit Function
                    Else
                        'Check if the Nasa API is valid then accept it
                        RocketAnim.Message = "Validando chave de API da Nasa..."
                        Using nasaChecker As New NasaApiChecker(_apiKey, SecurityProtocolType.Tls12)
                            If Await nasaChecker.IsValidApiKey() Then
                                RocketAnim.Message = "Guardando informações no banco de dados..."
                            Else
                                AstroMessageBoxEx("Chave de API da Nasa inválida ou esgotada." & vbCrLf & "Por favor, insira uma chave de API válida.")
                                bRegFlag = False
                                LoadForm(2)
                                RocketAnim.StopAnim()
                                Exit Function
                            End If
                        End Using
                    End If
                End Using
            End Using
        End Using

        ' The format check comes only after both database lookups and the key check, so a
        ' malformed email is reported last.
        If EmailAddressCheck(_email) Then
            Using register As New MySqlCommand("INSERT INTO usuarios (nome, email, senha, apiKey) VALUES (@usuario, @email, @senha, @apikey)", mysqlConn)
                With register.Parameters
                    .AddWithValue("@usuario", _username)
                    .AddWithValue("@email", _email)
                    .AddWithValue("@senha", SHA256(_password))
                    .AddWithValue("@apiKey", _apiKey)
                End With

                ' The affected-row count decides success; zero rows inserted goes to the failure
                ' message.
                If Await register.ExecuteNonQueryAsync > 0 Then
                    AstroMessageBoxEx("Conta criada com sucesso." & vbCrLf & "Você já pode fazer login no Valrelia.")
                    bRegFlag = False
                    LoadForm(1)
                    RocketAnim.StopAnim()
                    Exit Function
                Else
                    AstroMessageBoxEx("Falha ao criar a conta. Este erro é incomum e pode ter sido causado por um problema de conexão, tente novamente mais tarde.")
                    bRegFlag = False
                    LoadForm(1)
                    RocketAnim.StopAnim()
                    Exit Function
                End If
            End Using
        End If
        ' Reached only when the email fails the format check; the success and insert-failure
        ' branches above both exit first.
        AstroMessageBoxEx("Endereço de email inválido." & vbCrLf & "Forneça um endereço de email válido, por favor.")
        bRegFlag = False
        LoadForm(2)
        RocketAnim.StopAnim()
    End Function

    'Login
    Private Async Sub LoginButton_MouseDown(sender As Object, e As MouseEventArgs) Handles LoginButton.MouseDown, LoginButtonLabel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Switches to the animation screen before any await, so the inputs are hidden while
            ' the connection and the query run.
            LoadForm(4)
            RocketAnim.Message = "Conectando-se ao banco de dados Valrelia..."
            RocketAnim.StartAnim()
            Try
                If mysqlConn.State = ConnectionState.Open Then
                    Await DoLogin()
                Else
                    ' A closed or never-opened connection is replaced with a new one. Its
                    ' connection string is the stored setting decoded from Base64 twice, with
                    ' UTF-8 text read after each pass.
                    mysqlConn = New MySqlConnection(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(My.Settings.ConnectionString)))))
                    Await mysqlConn.OpenAsync
                    Await DoLogin()
                End If
            Catch ex As Exception
                ' Any exception from opening or from DoLogin ends up here. Hex prints a negative
                ' HResult as two's complement, so -2147467259 is shown as 0x80004005.
                AstroMessageBoxEx("A conexão com o banco de dados falhou. " & vbCrLf & "Código: 0x" & Hex(ex.HResult))
                LoadForm(1)
                RocketAnim.StopAnim()
            End Try
        End If
    End Sub

    'Create account
    Private Async Sub RegisterButton_MouseDown(sender As Object, e As MouseEventArgs) Handles RegisterButton.MouseDown, RegisterButtonLabel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The first click keeps the entered name, email and password. Screen 3 hides those
            ' fields without clearing their text, so the second click can still read them.
            If Not bRegFlag Then
                'Do something to indicate that we need to put api key
                bRegFlag = True
                LoadForm(3)
            Else
                LoadForm(4)
                RocketAnim.Message = "Conectando-se ao banco de dados Valrelia..."
                RocketAnim.StartAnim()

                'Save into variables as the UI will undoubtedly change in the future if an error produces from any of the function calls before
                Dim _apiKey As String = ApiKey.Text
                Dim _username As String = UsernameOrEmail.Text
                Dim _email As String = Email.Text
                Dim _password As String = Password.Text
                Try
                    If mysqlConn.State = ConnectionState.Open Then
                        Await DoRegister(_apiKey, _username, _email, _password)
                    Else
                        ' Same lazy connection setup as the login handler, with the same double
                        ' Base64 decode.
                        mysqlConn = New MySqlConnection(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(My.Settings.ConnectionString)))))
                        Await mysqlConn.OpenAsync
                        Await DoRegister(_apiKey, _username, _email, _password)
                    End If
                Catch ex As Exception
                    AstroMessageBoxEx("A conexão com o banco de dados falhou. " & vbCrLf & "Código: 0x" & Hex(ex.HResult))
                    ' Unlike the error paths inside DoRegister, a connection failure goes back to
                    ' the login screen rather than the registration screen.
                    bRegFlag = False
                    LoadForm(1)
                    RocketAnim.StopAnim()
                End Try
            End If
        End If
    End Sub

    'Close and minimize buttons
    Private Sub CloseButton_MouseDown(sender As Object, e As MouseEventArgs) Handles CloseButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Close()
        End If
    End Sub

    Private Sub MinimizeButton_MouseDown(sender As Object, e As MouseEventArgs) Handles MinimizeButton.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    ''' <summary>
    ''' Switches screens: 1 login, 2 registration, 3 API key entry, 4 loading animation. Any other
    ''' id changes nothing.
    ''' </summary>
    Private Sub LoadForm(ByVal id As Byte)
        Select Case id
            ' Resets the field texts to their placeholder words, which clears whatever the user
            ' typed.
            Case 1 'Login Form
                ActionLabel.Text = "Acesse sua conta"
                UsernameOrEmail.Text = "Usuário/Email"
                Password.Text = "Password"

                ValreliaLogo.Visible = True
                ActionLabel.Visible = True
                UsernameOrEmail.Visible = True
                Password.Visible = True
                LoginButton.Visible = True
                AccountCreateButton.Visible = True
                RegisterButton.Visible = False
                Email.Visible = False
                ApiKey.Visible = False
                RocketAnim.Visible = False

            Case 2 'Account Register
                ActionLabel.Text = "Crie sua conta"
                UsernameOrEmail.Text = "Usuário"
                RegisterButtonLabel.Text = "Adicionar chave de API"
                Email.Text = "Email"
                Password.Text = "Password"

                ValreliaLogo.Visible = True
                ActionLabel.Visible = True
                UsernameOrEmail.Visible = True
                Password.Visible = True
                LoginButton.Visible = False
                AccountCreateButton.Visible = False
                RegisterButton.Visible = True
                Email.Visible = True
                ApiKey.Visible = False
                RocketAnim.Visible = False

            Case 3 'Account Register with NASA API
                ' Only the label texts change here, so the hidden name, email and password fields
                ' keep the values entered on screen 2.
                ActionLabel.Text = "Adicione uma chave de API da NASA"
                RegisterButtonLabel.Text = "Registrar"

                ValreliaLogo.Visible = True
                ActionLabel.Visible = True
                UsernameOrEmail.Visible = False
                Password.Visible = False
                LoginButton.Visible = False
                AccountCreateButton.Visible = False
                RegisterButton.Visible = True
                Email.Visible = False
                ApiKey.Visible = True
                RocketAnim.Visible = False

            ' Hides every input and shows only the animation; no text is reset, so the inputs
            ' still hold their values while a request runs.
            Case 4 ' Rocket flyby animation config only
                ValreliaLogo.Visible = False
                ActionLabel.Visible = False
                UsernameOrEmail.Visible = False
                Password.Visible = False
                LoginButton.Visible = False
                AccountCreateButton.Visible = False
                RegisterButton.Visible = False
                Email.Visible = False
                ApiKey.Visible = False
                RocketAnim.Visible = True
        End Select
    End Sub

End Class
