Imports Microsoft.Win32
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
''' <summary>
''' Decides whether the program may run on this computer. UserCheckRight drives a chain of checks
''' and stops at the first failure, showing a message in English or Japanese (chosen by English) and
''' returning False. It sends the RightUser object a randomly picked Request entry and expects the
''' matching Reply, checks the program name it reports, and matches its license codes against the
''' local network adapters. Last, it consults two encrypted registry markers, read by
''' CheckRegS1/CheckRegS2 and written on a first run by MakeRegS1/MakeRegS2, all using one
''' Simple3Des passphrase so written values decrypt back to the compared text.
''' </summary>
Module UserRightCheck
    ''' <summary>
    ''' Created anew on each UserCheckRight call and left public, so other code can use the same
    ''' instance after the check.
    ''' </summary>
    Public RUser As Rmen_UserMath.RightUser
    ''' <summary>
    ''' Request and Reply are paired by index; slot 0 is never used because RollDice returns 1 to
    ''' 10.
    ''' </summary>
    Private Request(10) As String
    Private Reply(10) As String
    Private StrValue As String
    Private UserName As String
    Private MachineName As String
    ''' <summary>
    ''' Returns True only after every check passes; any exception is shown with MsgBox and turns
    ''' into False.
    ''' </summary>
    Public Function UserCheckRight() As Boolean
        Dim RegCode As Boolean, RegRight As Boolean, UseS1 As Boolean
        Dim UseS2 As Boolean

        Request(1) = "ABCDEFG"
        Request(2) = "EGEKREL"
        Request(3) = "KFWEMFDIOPGUOPO"
        Request(4) = "468539ERE0372"
        Request(5) = "KGMFL4URJGMV"
        Request(6) = "JRTLTPFUIDEHRKF"
        Request(7) = "FLDDOERRJFBV"
        Request(8) = "SFDFKFGERUEIEO"
        Request(9) = "POUYTEEHJKBXC"
        Request(10) = "ZCCVBNKLHDSERTUY"

        Reply(1) = "183746FJFHE84"
        Reply(2) = "KJHGFDNVCU"
        Reply(3) = "RRTBT5678934"
        Reply(4) = "GHJMNFRRERE"
        Reply(5) = "HFERPTKV83KFG"
        Reply(6) = "MXBEELEUT9"
        Reply(7) = "383JKMTGF0EP"
        Reply(8) = "DFKJRTI40TRIG"
        Reply(9) = "RLJKWRFGOFD"
        Reply(10) = "49RTIFLBKSGTE335"

        RUser = New Rmen_UserMath.RightUser
        Try
            'ファイルにより診断
            Dim RandomNumber As Integer
            RandomNumber = RollDice(10)
            ' Challenge-response: for example, a roll of 3 sends Request(3) and passes only if the
            ' answer equals Reply(3) exactly.
            If Reply(RandomNumber) <> RUser.Ask(Request(RandomNumber)) Then
                If English Then
                    MsgBox("Rmen_UserMath.dll is broken.")
                Else
                    MsgBox("正常なRmen_UserMath.dllファイルがありません。")
                End If
                Return False
            End If
            'プログラムファイル名を診断
            If RUser.PrName("プログラム名") <> "Ｒ面取り" Then
                If English Then
                    MsgBox("Rmen_UserMath.dll is for defferent program.")
                Else
                    MsgBox("Ｒ面取り用のRmen_UserMath.dllファイルではありません。")
                End If
                Return False
            End If
            '登録者名を取得
            UserName = RUser.CustomerName
            MachineName = RUser.MachineName
            '登録コードを診断
            Dim UCode1, UCode2 As String
            UCode1 = "UserCode1"
            UCode2 = "UserCode2"
            RUser.User("あなたは誰", UCode1, UCode2)
            If Not GetUsrCode(UCode1, UCode2) Then
                If English Then
                    MsgBox("This License is not for this Computer.")
                Else
                    MsgBox("このパソコンのライセンスではありません。")
                End If
                Return False
            End If
            'レジストリを診断
            CheckRegS1(RegCode, UseS1)
            CheckRegS2(RegRight, UseS2)
            ' With neither marker present, both are written, S2 first, and then read again. If
            ' only one marker exists, nothing is written.
            If Not RegCode And Not RegRight Then
                If Not MakeRegS2() Then
                    If English Then
                        MsgBox("Can't write in Registory S2.")
                    Else
                        MsgBox("レジストリＳ２に書き込めません。")
                    End If
                    Return False
                End If
                If Not MakeRegS1() Then
                    If English Then
                        MsgBox("Can't write in Registory S1.")
                    Else
                        MsgBox("レジストリＳ１に書き込めません。")
                    End If
                    Return False
                End If
                CheckRegS1(RegCode, UseS1)
                CheckRegS2(RegRight, UseS2)
            End If
            ' And binds tighter than Or, so this is (RegCode And Not UseS1) Or (RegRight And Not
            ' UseS2). A marker that exists but does not decrypt to "RmenYes" fails the check,
            ' while a missing marker does not.
            If RegCode And Not UseS1 Or RegRight And Not UseS2 Then
                If English Then
                    MsgBox("License is moved out of This Computer.")
                Else
                    MsgBox("このパソコンからライセンスが外されました。")
                End If
                Return False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' NumSides must be positive, because Mod 0 throws DivideByZeroException.
    ''' </summary>
    Public Function RollDice(ByVal NumSides As Integer) As Integer
        '1 から NumSides までの数を返す。
        '暗号化された乱数を作成するためにByteを使用。
        Dim rngProvider As New System.Security.Cryptography. _
            RNGCryptoServiceProvider()
        Dim randomNumber(0) As Byte
        rngProvider.GetBytes(randomNumber)
        '必要な範囲の整数に変換して返す
        Return Convert.ToInt32(randomNumber(0)) Mod _
            NumSides + 1
    End Function

    ''' <summary>
    ''' Returns a Boolean inside Object; the caller's Not acts on it as a Boolean.
    ''' </summary>
    Public Function GetUsrCode(ByVal Ucode1 As String, _
                          ByVal Ucode2 As String) As Object
        Dim network() As NetworkInterface, AdapterProperties As IPInterfaceProperties, _
            adapter As NetworkInterface
        Dim computerProperties As IPGlobalProperties = _
            IPGlobalProperties.GetIPGlobalProperties()

        network = NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter In network
            AdapterProperties = adapter.GetIPProperties()
            ' An adapter matches only when both codes match: Ucode1 against its type name (such as
            ' "Ethernet") and Ucode2 against its MAC written as hex digits without separators.
            If Ucode1 = adapter.NetworkInterfaceType.ToString AndAlso _
                Ucode2 = adapter.GetPhysicalAddress.ToString Then
                Return True
            End If
        Next adapter
        Return False
    End Function

    ''' <summary>
    ''' R reports whether the key and value exist; S reports whether the value decrypts to
    ''' "RmenYes". The defaults True/False are overwritten on each path.
    ''' </summary>
    Public Sub CheckRegS1(ByRef R As Boolean, ByRef S As Boolean)
        Dim Pass As String = "PASSWORD_PLACEHOLDER"
        Dim Des As New Simple3Des(Pass)
        Dim mSKey2 As Microsoft.Win32.RegistryKey
        Dim KeyValue As Object
        ' This local hides the module-level StrValue, which stays untouched.
        Dim StrValue As String

        R = True
        S = False

        mSKey2 = GetKey(RootKey.HKEY_CURRENT_USER)
        mSKey2 = OpenSKey(mSKey2, "Software\Mnte")
        If mSKey2 Is Nothing Then
            R = False
            Exit Sub
        End If

        KeyValue = GetRegistry(mSKey2, "Rmento")
        If KeyValue Is Nothing Then
            R = False
            Exit Sub
        End If
        StrValue = CStr(KeyValue)
        If Des.DecryptData(StrValue) = "RmenYes" Then
            S = True
        Else
            S = False
        End If

    End Sub

    ''' <summary>
    ''' Same contract as CheckRegS1, but reads under HKEY_LOCAL_MACHINE with its own key and value
    ''' names.
    ''' </summary>
    Public Sub CheckRegS2(ByRef R As Boolean, ByRef S As Boolean)
        Dim Pass As String = "PASSWORD_PLACEHOLDER"
        Dim Des As New Simple3Des(Pass)
        Dim mSKey2 As Microsoft.Win32.RegistryKey
        Dim KeyValue As Object
        Dim StrValue As String

        R = True
        S = False

        mSKey2 = GetKey(RootKey.HKEY_LOCAL_MACHINE)
        mSKey2 = OpenSKey(mSKey2, "SOFTWARE\BvupOD")
        If mSKey2 Is Nothing Then
            R = False
            Exit Sub
        End If
        KeyValue = GetRegistry(mSKey2, "Snfoupsj")
        If KeyValue Is Nothing Then
            R = False
            Exit Sub
        End If
        StrValue = CStr(KeyValue)

        If Des.DecryptData(StrValue) = "RmenYes" Then
            S = True
        Else
            S = False
        End If

    End Sub

    ''' <summary>
    ''' Creates Software\Mnte under HKEY_CURRENT_USER step by step and stores "RmenYes" encrypted
    ''' with the same passphrase CheckRegS1 uses to decrypt it.
    ''' </summary>
    Private Function MakeRegS1() As Boolean
        Dim Pass As String = "PASSWORD_PLACEHOLDER"
        Dim Des As New Simple3Des(Pass)
        Dim mSKey As Microsoft.Win32.RegistryKey
        Dim StrData As String

        mSKey = GetKey(RootKey.HKEY_CURRENT_USER)
        mSKey = CreateSKey(mSKey, "Software")
        If mSKey Is Nothing Then
            Return False
        End If
        mSKey = CreateSKey(mSKey, "Mnte")
        If mSKey Is Nothing Then
            Return False
        End If
        StrData = Des.EncryptData("RmenYes")

        If SetRegistry(mSKey, "Rmento", StrData) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes to HKEY_LOCAL_MACHINE, which on Windows usually needs administrator rights, so this
    ''' can fail where MakeRegS1 would succeed. Its key and value names must stay equal to those
    ''' read in CheckRegS2.
    ''' </summary>
    Private Function MakeRegS2() As Boolean
        Dim Pass As String = "PASSWORD_PLACEHOLDER"
        Dim Des As New Simple3Des(Pass)
        Dim mSKey As Microsoft.Win32.RegistryKey
        Dim StrData As String

        mSKey = GetKey(RootKey.HKEY_LOCAL_MACHINE)
        mSKey = CreateSKey(mSKey, "SOFTWARE")
        If mSKey Is Nothing Then
            Return False
        End If
        mSKey = CreateSKey(mSKey, "BvupOD")
        If mSKey Is Nothing Then
            Return False
        End If
        StrData = Des.EncryptData("RmenYes")

        If SetRegistry(mSKey, "Snfoupsj", StrData) Then
            Return True
        Else
            Return False
        End If
    End Function

End Module
