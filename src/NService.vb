Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Security.Cryptography
Imports System.Security.AccessControl

Public Class NService
    ''' <summary>
    ''' sL1 and sL3 hold the text last read from conf1 and conf3. Each read method clears its buffer
    ''' before reading, so when the file is missing the buffer is left empty instead of keeping
    ''' older content.
    ''' </summary>
    Private sL1 As String = "", sL3 As String = ""
    ''' <summary>
    ''' _isRegDemo sets these to the current machine ID and to the decrypted conf1 text, and
    ''' compares the two.
    ''' </summary>
    Private _keySv As String = "", _key As String = ""
    ''' <summary>
    ''' These fields back the public properties. EMAIL, DESCRIPCION, DOCUMENTO and FECHA are pasted
    ''' into the JSON request bodies, while KEY, ID and VALIDADOR are reached only through their
    ''' properties.
    ''' </summary>
    Private KEY, ID, EMAIL, DESCRIPCION, DOCUMENTO, FECHA, VALIDADOR, MENSAJE As String
    ''' <summary>
    ''' Holds either the code returned by the server or one of _createError's local codes 1 to 4, so
    ''' callers read it after demo, register or validateBuy to learn the outcome.
    ''' </summary>
    Private CODIGO As Integer

    Private Const URL As String = "http://www.license-service.example:444"
    ''' <summary>
    ''' VERSION and ID_PROGRAM go into the ver and id_prog fields of the register, validateregister
    ''' and demoregister requests, but not into demofull.
    ''' </summary>
    Private Const VERSION As String = "1.0.0"
    Private Const ID_PROGRAM As String = "8"
    ''' <summary>
    ''' Its ASCII bytes become the TripleDES IV in both Encriptar and Desencriptar, so it must
    ''' encode to exactly 8 bytes or setting the IV throws.
    ''' </summary>
    Private Const KEY_SECURITY As String = "<IV_PLACEHOLDER>"
    ''' <summary>
    ''' Base64-decoded into the TripleDES key. Changing it makes existing conf1 and conf3 files
    ''' undecryptable, so Desencriptar returns "" and both registration checks report false.
    ''' </summary>
    Private Const K64 As String = "<BASE64_KEY_PLACEHOLDER>"


    ''' <summary>
    ''' Set once by base() to a folder under the user's application data; every config path is built
    ''' from it.
    ''' </summary>
    Private ROOT As String
    Private pathConf1 As String = ""
    Private pathConf2 As String = ""
    Private pathConf3 As String = ""
    ''' <summary>
    ''' Exposes VALIDADOR, which nothing else in this class reads or writes.
    ''' </summary>
    Public Property RAFT() As String
        Get
            Return Me.VALIDADOR
        End Get
        Set(ByVal value As String)
            Me.VALIDADOR = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes MENSAJE, which holds either the server's message or the Spanish text set by
    ''' _createError.
    ''' </summary>
    Public Property FERT() As String
        Get
            Return Me.MENSAJE
        End Get
        Set(ByVal value As String)
            Me.MENSAJE = value
        End Set
    End Property

    ''' <summary>
    ''' Exposes CODIGO; 201 is the server value that _demo and _validateBuy treat as success before
    ''' writing their files.
    ''' </summary>
    Public Property TFR() As Integer
        Get
            Return Me.CODIGO
        End Get
        Set(ByVal value As Integer)
            Me.CODIGO = value
        End Set
    End Property

    Public Property AKEY() As String
        Get
            Return Me.KEY
        End Get
        Set(ByVal value As String)
            Me.KEY = value
        End Set
    End Property

    Public Property AID() As String
        Get
            Return Me.ID
        End Get
        Set(ByVal value As String)
            Me.ID = value
        End Set
    End Property

    Public Property AEMAIL() As String
        Get
            Return Me.EMAIL
        End Get
        Set(ByVal value As String)
            Me.EMAIL = value
        End Set
    End Property

    Public Property ADESCRIPCION() As String
        Get
            Return Me.DESCRIPCION
        End Get
        Set(ByVal value As String)
            Me.DESCRIPCION = value
        End Set
    End Property

    Public Property ADOCUMENTO() As String
        Get
            Return Me.DOCUMENTO
        End Get
        Set(ByVal value As String)
            Me.DOCUMENTO = value
        End Set
    End Property

    Public Property AFECHA() As String
        Get
            Return Me.FECHA
        End Get
        Set(ByVal value As String)
            Me.FECHA = value
        End Set
    End Property

    'Export API Public

    Sub New()
        ' base() must run here, because it fills pathConf1 to pathConf3; without it every
        ' FileExists check would be given an empty path.
        base()
    End Sub

    Public Sub demo()
        ' The address is checked locally first, so an invalid email sets code 1 and no request is
        ' sent.
        Dim _isEmail As Boolean = isEmail(EMAIL)

        If _isEmail Then
            _demo()
        Else
            _createError(1, "")
        End If
    End Sub

    Public Sub register()
        _register()
    End Sub

    Public Sub validateBuy()
        _validateBuy()
    End Sub

    ''' <summary>
    ''' Declared without a return type, so callers receive the Boolean boxed as Object; the same
    ''' holds for isRegSis and getMachine.
    ''' </summary>
    Public Function isRegDemo()
        Return _isRegDemo()
    End Function

    Public Function isRegSis()
        Return _isRegSis()
    End Function

    Public Function getMachine()
        Return _getMachine()
    End Function

    Private Function _getMachine() As String
        Return getID()
    End Function

    Public Function demofull() As Boolean
        Return _demofull()
    End Function

    'Methods

    Private Sub _createError(ByVal code As Integer, ByVal message As String)
        ' CODIGO is set even for codes not listed below, and in that case MENSAJE keeps its
        ' previous text. Code 2 appends the passed text, which callers fill with an exception
        ' message.
        CODIGO = code
        Select Case code
            Case 1 : MENSAJE = "Email inválido"
            Case 2 : MENSAJE = "Formato inválido " & message
            Case 3 : MENSAJE = "Computador no compatible para programa"
            Case 4 : MENSAJE = "No se puede copiar archivo, verifique si tiene permisos administrador"
        End Select
    End Sub

    ''' <summary>
    ''' Returns true only when conf1 decrypts to exactly the current machine ID. An absent or empty
    ''' file, an undecryptable one (Desencriptar gives ""), or one written on another machine all
    ''' return false.
    ''' </summary>
    Private Function _isRegDemo() As Boolean
        sL1 = ""
        _readFile1()

        If Not sL1.Equals("") Then
            Me._key = getID()
            Me._keySv = Desencriptar(sL1)

            If _key = _keySv Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Joins all lines with no separator. Because _demo writes one Base64 line, the join returns
    ''' that line without its newline. Read errors are swallowed, leaving whatever was read so far.
    ''' </summary>
    Private Sub _readFile1()
        sL1 = ""
        Dim txt As String = ""

        If My.Computer.FileSystem.FileExists(pathConf1) Then
            Try
                Dim fe As New System.IO.StreamReader(pathConf1)
                txt = ""

                Do
                    ' ReadLine returns Nothing at end of file, which both skips the append and
                    ' ends the loop.
                    txt = fe.ReadLine()

                    If Not txt Is Nothing Then
                        sL1 = sL1 & txt

                    End If
                Loop While Not txt Is Nothing

                fe.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub _readFile3()
        sL3 = ""
        Dim txt As String = ""

        If My.Computer.FileSystem.FileExists(pathConf3) Then
            Try
                Dim fe As New System.IO.StreamReader(pathConf3)
                txt = ""

                Do
                    txt = fe.ReadLine()

                    If Not txt Is Nothing Then
                        sL3 = sL3 & txt

                    End If
                Loop While Not txt Is Nothing

                fe.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Needs both conf1 and conf3 to be non-empty, but decrypts only conf3. That text must split on
    ''' ";" into exactly two parts: the current machine ID and the fixed literal. For example,
    ''' "ID;149316125" passes, while "ID;1;2" yields three parts and fails.
    ''' </summary>
    Private Function _isRegSis() As Boolean
        Me._readFile1()
        Me._readFile3()
        Dim texts() As String

        If sL1 <> "" And sL3 <> "" Then
            Dim _key As String = getID()
            Dim _data As String = Desencriptar(sL3)
            texts = _data.Split(New Char() {";"c})

            If texts.Length = 2 Then
                If _key = texts(0) And texts(1) = "149316125" Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Else
            Return False
        End If
    End Function

    Private Sub _validateBuy()
        Dim _key As String = getID()

        If _key <> "" Then
            Dim _data As String, _jres As String
            Dim _helper As JsonHelper
            Dim _response As HttpWebResponse = Nothing
            Dim _resObject As NResponse
            ' The body is built by string concatenation, so the key must not contain quotes; getID
            ' output is uppercase Base64 characters or X.
            _data = "{""key"":""" & _key & """,""ver"":""" & VERSION & """,""id_prog"":""" & ID_PROGRAM & """}"

            Try
                _response = sendRequest(_data, URL & "/generic/validateregister", "POST")
                Dim sr As New System.IO.StreamReader(_response.GetResponseStream())
                _jres = sr.ReadToEnd()
                _helper = New JsonHelper
                _resObject = JsonHelper.JsonDeserialize(Of NResponse)(_jres)
                CODIGO = _resObject.code
                MENSAJE = _resObject.message

                ' conf3 is rewritten only on code 201 with a non-empty other field. The old file
                ' is deleted first because OpenTextFileWriter opens in append mode, and _readFile3
                ' would otherwise join the old and new lines into a single value.
                If CODIGO = 201 Then
                    If _resObject.other <> "" Then
                        If My.Computer.FileSystem.FileExists(pathConf3) Then
                            My.Computer.FileSystem.DeleteFile(pathConf3)
                        End If

                        ' Written in the same "machineID;literal" form that _isRegSis decrypts and
                        ' checks.
                        Me.sL3 = Encriptar(_key & ";149316125")

                        Try
                            Dim fileWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathConf3, True)
                            fileWriter.WriteLine(sL3)
                            fileWriter.Close()
                        Catch ex As Exception
                            ' A write failure replaces the server's 201 with code 4, so callers
                            ' see the failure instead of success.
                            _createError(4, "")
                        End Try
                    End If

                End If
            Catch ex As Exception
                ' Network errors, HTTP error statuses (GetResponse throws WebException for these)
                ' and JSON parse failures all end up as code 2 with the exception text.
                _createError(2, ex.Message)
            End Try
        Else
            ' getID returns "" only when building the hardware string threw, which is reported as
            ' code 3.
            _createError(3, "")
        End If
    End Sub

    ''' <summary>
    ''' Sends the date, description and document fields and stores the server's code and message,
    ''' but writes no local file.
    ''' </summary>
    Private Sub _register()
        Dim _key As String = getID()

        If _key <> "" Then
            Dim _data As String, _jres As String
            Dim _helper As JsonHelper
            Dim _response As HttpWebResponse = Nothing
            Dim _resObject As NResponse
            _data = "{""key"":""" & _key & """,""ver"":""" & VERSION & """,""id_prog"":""" & ID_PROGRAM & """,""date"":""" & FECHA & """,""description"":""" & DESCRIPCION & """,""doc"":""" & DOCUMENTO & """}"

            Try
                _response = sendRequest(_data, URL & "/generic/register", "POST")


                Dim sr As New System.IO.StreamReader(_response.GetResponseStream())
                _jres = sr.ReadToEnd()
                _helper = New JsonHelper
                _resObject = JsonHelper.JsonDeserialize(Of NResponse)(_jres)
                CODIGO = _resObject.code
                MENSAJE = _resObject.message

            Catch ex As Exception
                _createError(2, ex.Message)
            End Try
        Else
            _createError(3, "")
        End If
    End Sub

    Private Sub _demo()
        Dim _key As String = getID()

        If _key <> "" Then
            Dim _data As String, _jres As String
            Dim _helper As JsonHelper
            Dim _response As HttpWebResponse = Nothing
            Dim _resObject As NResponse
            _data = "{""key"":""" & _key & """,""ver"":""" & VERSION & """,""id_prog"":""" & ID_PROGRAM & """,""email"":""" & EMAIL & """}"

            Try
                _response = sendRequest(_data, URL & "/generic/demoregister", "POST")

                Dim sr As New System.IO.StreamReader(_response.GetResponseStream())
                _jres = sr.ReadToEnd()
                _helper = New JsonHelper
                _resObject = JsonHelper.JsonDeserialize(Of NResponse)(_jres)
                CODIGO = _resObject.code
                MENSAJE = _resObject.message


                ' On success, conf1 receives the encrypted machine ID and conf3 is deleted, so
                ' isRegSis returns false until validateBuy succeeds again. Write errors here are
                ' ignored and CODIGO stays 201.
                If CODIGO = 201 Then
                    Dim _value As String = Me.Encriptar(_key)

                    If My.Computer.FileSystem.FileExists(pathConf1) Then
                        My.Computer.FileSystem.DeleteFile(pathConf1)
                    End If

                    If My.Computer.FileSystem.FileExists(pathConf3) Then
                        My.Computer.FileSystem.DeleteFile(pathConf3)
                    End If

                    Try
                        Dim fileWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathConf1, True)
                        fileWriter.WriteLine(_value)
                        fileWriter.Close()
                    Catch ex As Exception
                    End Try
                End If



            Catch ex As Exception
                _createError(2, ex.Message)
            End Try
        Else
            _createError(3, "")
        End If
    End Sub

    ''' <summary>
    ''' AddAccessRule merges the new rights with any existing allow or deny rule for the same
    ''' account.
    ''' </summary>
    Public Sub AddFileSecurity(ByVal fileName As String, ByVal account As String, ByVal rights As FileSystemRights, ByVal controlType As AccessControlType)
        ' Get the file's current security settings
        Dim fSecurity As FileSecurity = File.GetAccessControl(fileName)

        ' Add the access rule to the file's ACL
        Dim accessRule As New FileSystemAccessRule(account, rights, controlType)
        fSecurity.AddAccessRule(accessRule)

        ' Apply the new settings to the file
        File.SetAccessControl(fileName, fSecurity)
    End Sub

    Public Sub RemoveFileSecurity(ByVal fileName As String, ByVal account As String, ByVal rights As FileSystemRights, ByVal controlType As AccessControlType)
        ' Get the file's current security settings
        Dim fSecurity As FileSecurity = File.GetAccessControl(fileName)

        ' Reset the access rule in the file's ACL
        Dim accessRule As New FileSystemAccessRule(account, rights, controlType)
        ' ResetAccessRule removes every rule for this account with the same AccessControlType,
        ' then adds this one, so earlier rights of that type are replaced rather than reduced.
        fSecurity.ResetAccessRule(accessRule)

        ' Apply the new settings to the file
        File.SetAccessControl(fileName, fSecurity)
    End Sub

    Function GetAppDataPath() As String
        ' Returns the per-user roaming application data folder.
        Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
    End Function

    Private Sub base()
        Dim userPath As String = GetAppDataPath()
        ROOT = userPath & "\RenvanoRs"

        ' Exceptions from CreateDirectory are not caught, so they surface from the constructor.
        If Not My.Computer.FileSystem.DirectoryExists(ROOT) Then
            My.Computer.FileSystem.CreateDirectory(ROOT)
        End If

        pathConf1 = ROOT & "\conf1.nd"
        pathConf2 = ROOT & "\conf2.nd"
        pathConf3 = ROOT & "\conf3.nd"
    End Sub

    Private Function isEmail(ByVal sEmail As String) As Boolean
        ' In Visual Basic a Nothing string compares equal to "", so a null email already returns
        ' False here.
        If sEmail = "" Then Return False
        If sEmail = Nothing Then Return False
        Dim r As Regex = New Regex("([\w-+]+(?:\.[\w-+]+)*@(?:[\w-]+\.)+[a-zA-Z]{2,7})")

        If r.IsMatch(sEmail) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Concatenates the CPU ID and the drive serial, encodes the result as UTF-8 then Base64,
    ''' uppercases it, and copies exactly 35 characters. Positions past the end of the Base64 text
    ''' throw and are filled with X from pID; for example, 20 Base64 characters give those 20 plus
    ''' 15 X. Longer text is truncated to 35 characters.
    ''' </summary>
    Private Function getID() As String
        Dim pID As String = "XXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXXX"
        Dim pKey, pResult As String
        pResult = ""
        Try
            pKey = CpuId()
            pKey = pKey & serial()
            Dim encryted As Byte()
            encryted = System.Text.Encoding.UTF8.GetBytes(pKey)
            pKey = UCase(Convert.ToBase64String(encryted))
            Dim i As Integer

            For i = 0 To pID.Length - 1
                Try
                    pResult = pResult & pKey(i)
                Catch ex As Exception
                    pResult = pResult & pID(i)
                End Try
            Next
        Catch ex As Exception
        End Try
        Return pResult
    End Function

    Private Function serial() As String
        Dim strComputer As String
        ' "WPLZ" is the fallback whenever the COM object or the drive query fails, so an ID can
        ' still be built without a drive serial.
        strComputer = "WPLZ"
        Try
            ' Create File System Object
            Dim Device As Scripting.Drive
            Dim rPath As New Guid("0D43FE01-F093-11CF-8940-00A0C9054228")
            Dim FSO As Scripting.FileSystemObject
            ' Creates a late-bound COM instance from the CLSID and assigns it to the
            ' FileSystemObject variable.
            FSO = Activator.CreateInstance(Type.GetTypeFromCLSID(rPath))
            ' Get Devices
            Device = FSO.GetDrive(FSO.GetDriveName("c:"))
            strComputer = Device.SerialNumber
        Catch ex As Exception
            strComputer = "WPLZ"
        End Try
        Return strComputer
    End Function

    Private Function CpuId() As String
        Dim classInstance, objItem, objWMIService As Object
        Dim Computer As String = "."
        objWMIService = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & Computer & "\root\cimv2")
        ' WMI returns one Win32_Processor object per processor.
        classInstance = objWMIService.ExecQuery("Select * from Win32_Processor")

        CpuId = ""
        For Each objItem In classInstance
            ' Each ProcessorId is prefixed with ", " and the leading two characters are stripped
            ' afterwards. For two processors A and B, ", A, B" becomes "A, B".
            CpuId = CpuId & ", " & objItem.ProcessorId
        Next
        If CpuId.Length > 0 Then
            CpuId = CpuId.Substring(2)
        End If
    End Function

    Private Function getMacAddress()
        Dim nics As System.Net.NetworkInformation.NetworkInterface()
        nics = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        ' Takes the first interface in the returned list, and throws when the list is empty.
        Return nics(0).GetPhysicalAddress().ToString
    End Function

    ''' <summary>
    ''' Uses TripleDES with the provider's default CBC mode and PKCS7 padding. Because the key and
    ''' IV are fixed, the same input always produces the same Base64 output. Exceptions propagate to
    ''' the caller.
    ''' </summary>
    Private Function Encriptar(ByVal Input As String) As String
        Dim TripleDes As New TripleDESCryptoServiceProvider
        Dim KEY As Byte() = System.Text.Encoding.ASCII.GetBytes(KEY_SECURITY)
        Dim kbytes As Byte() = Convert.FromBase64String(K64)
        Dim ClearBytes As Byte() = Encoding.UTF8.GetBytes(Input)

        TripleDes.Key = kbytes
        TripleDes.IV = KEY

        Return Convert.ToBase64String(TripleDes.CreateEncryptor().TransformFinalBlock(ClearBytes, 0, ClearBytes.Length))
    End Function

    ''' <summary>
    ''' Reverses Encriptar. Bad Base64, a wrong key or bad padding all return "", which callers
    ''' treat as a mismatch.
    ''' </summary>
    Private Function Desencriptar(ByVal Input As String) As String
        Dim ClearString As String

        Try
            Dim KEY As Byte() = System.Text.Encoding.ASCII.GetBytes(KEY_SECURITY)
            Dim kbytes As Byte() = Convert.FromBase64String(K64)
            Dim InputBytes As Byte() = Convert.FromBase64String(Input)
            Dim TripleDes As New TripleDESCryptoServiceProvider

            TripleDes.Key = kbytes
            TripleDes.IV = KEY

            ClearString = System.Text.Encoding.UTF8.GetString(TripleDes.CreateDecryptor().TransformFinalBlock(InputBytes, 0, InputBytes.Length))
        Catch ex As Exception
            ClearString = ""
        End Try

        Return ClearString
    End Function

    ''' <summary>
    ''' Returns true only when the server answers 201; every other code, any exception, or an empty
    ''' machine ID gives false. CODIGO and MENSAJE are left untouched.
    ''' </summary>
    Private Function _demofull() As Boolean
        Dim key As String = getID()

        If key <> "" Then
            Dim _data As String, _jres As String
            Dim _helper As JsonHelper
            Dim _response As HttpWebResponse = Nothing
            Dim _resObject As NResponse
            _data = "{""key"":""" & key & """}"

            Try
                _response = sendRequest(_data, URL & "/generic/demofull", "POST")
                Dim sr As New System.IO.StreamReader(_response.GetResponseStream())
                _jres = sr.ReadToEnd()
                _helper = New JsonHelper
                _resObject = JsonHelper.JsonDeserialize(Of NResponse)(_jres)
                If _resObject.code = 201 Then
                    Return True
                End If
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If

        Return False
    End Function

    Private Function sendRequest(ByVal postData As String, ByVal url As String, ByVal method As String) As HttpWebResponse
        ' A new cookie container is used per call, so no cookies carry over between requests.
        Dim _request As HttpWebRequest = System.Net.HttpWebRequest.Create(New System.Uri(url))
        Dim reqStream As Stream, data As Byte()
        Dim cookieJar As CookieContainer = New System.Net.CookieContainer()

        ' These are process-wide ServicePointManager settings, so they also affect every later
        ' HTTP request in the application.
        System.Net.ServicePointManager.UseNagleAlgorithm = False
        System.Net.ServicePointManager.Expect100Continue = False

        data = System.Text.Encoding.UTF8.GetBytes(postData)
        _request.Method = method
        _request.ContentType = "application/json"
        _request.KeepAlive = True
        _request.UserAgent = "Mozilla/5.0 (Windows; U; Windows NT 6.1; ru; rv:1.9.2.3) Gecko/20100401 Firefox/4.0 (.NET CLR 3.5.30729)"
        _request.CookieContainer = cookieJar
        ' ContentLength must be set before GetRequestStream and must equal the number of UTF-8
        ' bytes written below.
        _request.ContentLength = data.Length

        _request.AllowWriteStreamBuffering = True

        ' Writes data into a stream
        reqStream = _request.GetRequestStream()

        reqStream.Write(data, 0, data.Length)
        reqStream.Close()

        ' Reads response from the request object
        Return _request.GetResponse()

    End Function

End Class
