' Provides shared helpers: reading and writing INI settings through the kernel32 profile
' functions, splitting a full path into its folder or its file name, stripping punctuation from
' text, building an 18-character machine code from processor and memory data, searching a byte
' buffer backwards for text, and encrypting strings with AES into Base64. The two serial routines
' share the Machno array. Each fills it slot by slot, joins the slots and writes the result to
' FormMainB.TextBox6. The encryption functions work in pairs: EncryptDes text is read back by
' DecryptDes and AESEncrypt text by AESDecrypt, each needing the same key and IV texts.
Imports System.Management
Imports System.Text
Imports System.IO


Imports System.Security.Cryptography

Module Module1
    ''' <summary>
    ''' This declaration and the one two lines below both bind GetPrivateProfileStringA and differ
    ''' only in whether nSize is Integer or Long, so the argument type picks the overload;
    ''' GetStrFromINI and ReadOneString both pass an Integer size.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Long
    Private Declare Function GetWindowsDirectory Lib "kernel32" Alias "GetWindowsDirectoryA" (ByVal lpBuffer As String, ByVal nSize As Long) As Long
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Long, ByVal lpFileName As String) As Long
    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
    Private Declare Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal nDefault As Integer, ByVal lpFileName As String) As Integer
    Public sumpage As Integer        '记录单文件PDF总页数
    Public inifile As String        '放配置类初始化的变量
    ''' <summary>
    ''' Returns the whole number stored under keyName in sectionName of the INI file at iniPath, or
    ''' defaultValue when the section or key is absent.
    ''' </summary>
    Public Function GetIntFromINI(ByVal sectionName As String, ByVal keyName As String, ByVal defaultValue As Integer, ByVal iniPath As String) As Integer
        GetIntFromINI = GetPrivateProfileInt(sectionName, keyName, defaultValue, iniPath)
    End Function
    ''' <summary>
    ''' Reads a text value through a 4096-character buffer of spaces; the API writes the value
    ''' followed by a NUL, and everything from that NUL on is cut away. For example, a stored "abc"
    ''' puts "abc" plus NUL at the start of the buffer, InStr finds the NUL at 4, and Left keeps 3
    ''' characters.
    ''' </summary>
    Public Function GetStrFromINI(ByVal sectionName As String, ByVal keyName As String, ByVal defaultValue As String, ByVal iniPath As String) As String
        Dim ret As String, outstr As String
        ret = Space(4096)
        Call GetPrivateProfileString(sectionName, keyName, defaultValue, ret, ret.Length, iniPath)
        outstr = Left(ret, InStr(ret, vbNullChar) - 1)
        GetStrFromINI = outstr
    End Function
    ''' <summary>
    ''' Turns the API's nonzero-on-success result into 1, so callers get 1 when the key was written
    ''' and 0 when the write failed.
    ''' </summary>
    Public Function WriteStrINI(ByVal sectionName As String, ByVal keyName As String, ByVal setValue As String, ByVal iniPath As String) As Integer
        Dim tmp As Long = 0
        tmp = WritePrivateProfileString(sectionName, keyName, setValue, iniPath)
        If tmp <> 0 Then tmp = 1
        WriteStrINI = CInt(tmp)
    End Function


    Public Function PathGet(ByVal xcStr1 As String)
        '--------------------------------
        '用于获取目录名(含最后一个\)的函数
        '   调用格式：xxx=PathGet（文件名）
        '-------------------------------
        Dim strTmp As String

        ' An empty name shows a message and then End stops the whole program, so callers must
        ' never pass an empty string; StrTrim and StrTrimX behave the same way.
        If xcStr1 = "" Then
            MsgBox("文件名及路径不能为空！")
            End
        End If
        ' Characters are dropped from the end until a "\" has been removed, and the "\" is then
        ' added back. For example, "C:\a\b.pdf" gives "C:\a\"; a name with no "\" gives "".
        Do
            '从最后一个字符开始,检查是否为 “\”, 如果不是,截去最后字符。
            strTmp = Right(xcStr1, 1)
            xcStr1 = Left(xcStr1, Len(xcStr1) - 1)
        Loop Until strTmp = "\" Or xcStr1 = ""
        '加入最后的\
        If strTmp = "\" Then xcStr1 = xcStr1 + "\"
        '返回结果
        PathGet = xcStr1
    End Function

    ''' <summary>
    ''' Returns the file name without its folder and without its last seven characters, which suits
    ''' a name ending in three characters before ".pdf". For example, "C:\docs\report_01.pdf"
    ''' becomes "report_01.pdf" and then, at 13 − 7 = 6 characters, "report"; the name after the
    ''' last "\" must be at least seven characters long.
    ''' </summary>
    Public Function StrTrim(ByVal xcStr2 As String)
        '--------------------------------
        '用于剥除路径的函数
        '   调用格式：xxx=StrTrim（含完整路径的文件名）
        '-------------------------------
        Dim lngTmp_ As Integer
        Dim lngCount As Integer

        If xcStr2 = "" Then
            MsgBox("文件名及路径不能为空！")
            End
        End If
        ' Starting at 1 makes the first Mid keep the whole string. Each pass cuts just past the
        ' first "\" left; for "C:\a\b.pdf" the passes give the whole text, then "a\b.pdf", then
        ' "b.pdf", where InStr returns 0, the position becomes 1, is set to 0 and the loop ends.
        lngTmp_ = 1
        '循环检查 “\” 的位置
        Do Until lngTmp_ = 0
            xcStr2 = Mid(xcStr2, lngTmp_)
            lngTmp_ = InStr(xcStr2, "\") + 1
            '当lngTmp_=1时,赋值为0,停止循环
            If lngTmp_ = 1 Then
                lngTmp_ = lngTmp_ - 1
            End If
        Loop
        '计算长度 ".pdf" 4+1+2=7 (可增帖到.docx起)
        lngCount = Len(xcStr2) - 7
        '返回
        StrTrim = Mid(xcStr2, 1, lngCount)
    End Function
    ''' <summary>
    ''' Works like StrTrim but keeps the whole name after the last "\", extension included, so
    ''' "C:\a\b.docx" gives "b.docx" and a suffix of any length is accepted.
    ''' </summary>
    Public Function StrTrimX(ByVal xcStr2 As String)
        '--------------------------------
        '用于剥除路径的函数
        '   调用格式：xxx=StrTrimX（含完整路径的文件名）
        '-------------------------------
        Dim lngTmp_ As Integer

        If xcStr2 = "" Then
            MsgBox("文件名及路径不能为空！")
            End
        End If
        lngTmp_ = 1
        '循环检查 “\” 的位置
        Do Until lngTmp_ = 0
            xcStr2 = Mid(xcStr2, lngTmp_)
            lngTmp_ = InStr(xcStr2, "\") + 1
            '当lngTmp_=1时,赋值为0,停止循环
            If lngTmp_ = 1 Then
                lngTmp_ = lngTmp_ - 1
            End If
        Loop
        '不一定是PDF格式的。
        '返回
        StrTrimX = xcStr2
    End Function


    'INI操作 参考文档   
    '1 保存和读取 单个字符串（限定
    '-------------配套函数--------------
    '写入字符串
    Public Function WriteOneString(ByVal section As String, ByVal key As String, ByVal value As String, ByVal filename As String) As Long
        ' Writes value with a NUL added at its end. CBool turns the API result into True or False,
        ' and storing that in a Long gives −1 on success and 0 on failure, unlike WriteStrINI,
        ' which returns 1.
        Dim ret As Long
        Dim newvalue As String = New String(" ", 1000)
        newvalue = value + vbNullChar
        '写入一个字符串
        ret = CBool(WritePrivateProfileString(section, key, newvalue, filename))
        WriteOneString = ret
    End Function
    '读取字符串
    Public Function ReadOneString(ByVal section As String, ByVal key As String, ByVal Filename As String) As String
        ' Reads up to 1000 characters into a space-filled buffer, keeps what lies before the first
        ' NUL and trims outer spaces, so a missing key, whose default is an empty string, yields
        ' an empty result.
        Dim value As String = New String(" ", 1000)
        Dim iLen As Integer
        Dim DefaultValue As String = ""
        '读取一个字符串
        GetPrivateProfileString(section, key, DefaultValue, value, 1000, Filename)
        iLen = InStr(value, Chr(0))
        ReadOneString = Trim(Left(value, iLen - 1))
    End Function


    ''' <summary>
    ''' Removes, one Replace at a time, each listed ASCII or full-width punctuation mark, symbol and
    ''' space, leaving letters, digits and other characters; null or empty input gives an empty
    ''' string. For example, "John's file (v2).pdf" loses the apostrophe, parentheses, dot and
    ''' spaces and becomes "Johnsfilev2pdf".
    ''' </summary>
    Public Function Filter(ByVal value As String) As String  '过滤注入伤害的关键字
        If String.IsNullOrEmpty(value) Then
            Return String.Empty
        End If
        value = value.Replace(";", String.Empty)
        value = value.Replace("'", String.Empty)
        value = value.Replace("&", String.Empty)
        ' Removing "%20" before the lone "%" takes out the whole encoded space rather than only
        ' its percent sign.
        value = value.Replace("%20", String.Empty)
        value = value.Replace("--", String.Empty)
        value = value.Replace("==", String.Empty)
        value = value.Replace("<", String.Empty)
        value = value.Replace(">", String.Empty)
        value = value.Replace("%", String.Empty)


        '由于js中的特殊字符会导致脚本的攻击，所以对js中的特殊字符进行过滤
        value = value.Replace("~", String.Empty)
        value = value.Replace("`", String.Empty)
        value = value.Replace("!", String.Empty)
        value = value.Replace("@", String.Empty)
        value = value.Replace("#", String.Empty)
        value = value.Replace("$", String.Empty)
        value = value.Replace("%", String.Empty)
        value = value.Replace("^", String.Empty)
        value = value.Replace("&", String.Empty)
        value = value.Replace("*", String.Empty)
        value = value.Replace("(", String.Empty)
        value = value.Replace(")", String.Empty)
        value = value.Replace("[", String.Empty)
        value = value.Replace("]", String.Empty)
        value = value.Replace("{", String.Empty)
        value = value.Replace("}", String.Empty)
        value = value.Replace(",", String.Empty)
        value = value.Replace(".", String.Empty)
        value = value.Replace("。", String.Empty)
        value = value.Replace("，", String.Empty)
        value = value.Replace("、", String.Empty)
        value = value.Replace("\", String.Empty)
        value = value.Replace("/", String.Empty)
        value = value.Replace("-", String.Empty)
        value = value.Replace("+", String.Empty)
        value = value.Replace("=", String.Empty)
        value = value.Replace("|", String.Empty)
        value = value.Replace(":", String.Empty)
        value = value.Replace("‘", String.Empty)
        value = value.Replace("""", String.Empty)
        ' 中文双引号“”在 VB 的字符串里算作直引号，所以用 ChrW 写出
        value = value.Replace(ChrW(&H201C), String.Empty)
        value = value.Replace(ChrW(&H201D), String.Empty)
        value = value.Replace(" ", String.Empty)
        Return value
    End Function

    ''' <summary>
    ''' Builds an 18-character code from the ProcessorId and TotalPhysicalMemory that WMI reports.
    ''' Characters from the end of the processor ID fill positions 1, 3, 4, 5, 10 and 13, and digits
    ''' from the end of the memory size fill 0, 2, 6, 7, 8, 9, 11 and 12. Positions 14 to 17 are
    ''' fixed, and when either value is empty, fixed characters fill its positions instead.
    ''' </summary>
    Sub GeneraterSN20200603()
        '异常可适用，但CPU的选择不够精确
        Dim xmmS As String = ""
        Dim mySearcher As ManagementObjectSearcher = New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
        Dim CpuInfo As String = ""
        ' When WMI returns several processors, each pass overwrites CpuInfo, so only the last
        ' one's ID is used.
        For Each obj As ManagementObject In mySearcher.[Get]()
            CpuInfo = obj("ProcessorId")
        Next
        Dim CpuRL As Integer
        Dim MMRL As String = ""
        Dim lObjSearch As New ManagementObjectSearcher("select * from Win32_ComputerSystem")
        For Each lProSet As Object In lObjSearch.Get()
            MMRL = lProSet("TotalPhysicalMemory")
        Next
        ' Indexes count back from the end of the string, so the processor ID needs at least nine
        ' characters; with a 16-character ID, position 1 takes index 15 and position 13 takes
        ' index 7.
        If Not CpuInfo = "" Then      'cpu序号
            CpuRL = Len(CpuInfo)
            Machno(1) = CpuInfo(CpuRL - 1)
            Machno(4) = CpuInfo(CpuRL - 2)
            Machno(13) = CpuInfo(CpuRL - 9)
            Machno(3) = CpuInfo(CpuRL - 4)
            Machno(5) = CpuInfo(CpuRL - 6)
            Machno(10) = CpuInfo(CpuRL - 3)
        Else
            Machno(1) = "o"
            Machno(4) = "E"
            Machno(13) = "z"
            Machno(3) = "v"
            Machno(5) = "j"
            Machno(10) = "R"
        End If
        ' The memory size is a digit string and needs at least nine digits. For 17179869184 bytes
        ' (11 digits), positions 2, 6, 9, 11, 12, 7, 0 and 8 take indexes 9, 10, 7, 8, 3, 6, 4 and
        ' 2, which hold 8, 4, 9, 1, 7, 6, 9 and 1.
        If Not MMRL = "" Then
            CpuRL = Len(MMRL)
            Machno(2) = MMRL(CpuRL - 2)
            Machno(6) = MMRL(CpuRL - 1)
            Machno(9) = MMRL(CpuRL - 4)
            Machno(11) = MMRL(CpuRL - 3)
            Machno(12) = MMRL(CpuRL - 8)
            Machno(7) = MMRL(CpuRL - 5)
            Machno(0) = MMRL(CpuRL - 7)
            Machno(8) = MMRL(CpuRL - 9)
        Else
            Machno(2) = "Z"
            Machno(6) = "A"
            Machno(9) = "W"
            ' The number 8 is stored as the text "8" in this String array.
            Machno(11) = 8
            Machno(12) = "M"
            Machno(7) = "P"
            Machno(0) = "Q"
            Machno(8) = "9"
        End If

        Machno(14) = "S"
        Machno(15) = "i"
        Machno(16) = "z"
        Machno(17) = "e"
        ' Joins slots 0 to 17 in index order, giving 18 characters when every slot holds one
        ' character.
        For i = 0 To 17
            xmmS = xmmS & Machno(i)
        Next


        FormMainB.TextBox6.Text = xmmS
    End Sub

    ''' <summary>
    ''' Uses the same slot layout as GeneraterSN20200603 and the same two WMI values, so both give
    ''' the same code on a machine that reports both. Here only the processor ID has a fixed
    ''' replacement when empty; the memory string is indexed directly and needs at least nine
    ''' digits.
    ''' </summary>
    Sub GeneraterSN20211203()
        '可能不完善，未实装，但精确
        '但唯一性存在隐患。
        Dim xmmS As String = ""
        Dim mc As New ManagementClass("Win32_Processor")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        Dim CpuRL As Integer
        Dim UID As String = ""
        For Each mo As ManagementObject In moc
            UID = mo.Properties("ProcessorId").Value.ToString()

        Next
        If UID = "" Then
            UID = "BDECFA18203946E7"
        End If
        Dim MMRL As String = ""

        Dim lObjSearch As New ManagementObjectSearcher("select * from Win32_ComputerSystem")
        For Each lProSet As Object In lObjSearch.Get()
            MMRL = lProSet("TotalPhysicalMemory")
        Next
        CpuRL = Len(UID)

        Machno(1) = UID(CpuRL - 1)
        Machno(4) = UID(CpuRL - 2)
        Machno(13) = UID(CpuRL - 9)
        Machno(3) = UID(CpuRL - 4)
        Machno(5) = UID(CpuRL - 6)
        Machno(10) = UID(CpuRL - 3)
        CpuRL = Len(MMRL)
        Machno(2) = MMRL(CpuRL - 2)
        Machno(6) = MMRL(CpuRL - 1)
        Machno(9) = MMRL(CpuRL - 4)
        Machno(11) = MMRL(CpuRL - 3)
        Machno(12) = MMRL(CpuRL - 8)
        Machno(7) = MMRL(CpuRL - 5)
        Machno(0) = MMRL(CpuRL - 7)
        Machno(8) = MMRL(CpuRL - 9)
        Machno(14) = "S"
        Machno(15) = "i"
        Machno(16) = "z"
        Machno(17) = "e"
        For i = 0 To 17
            xmmS = xmmS & Machno(i)
        Next

        FormMainB.TextBox6.Text = xmmS
    End Sub

    ''' <summary>
    ''' Returns the start index of the last place where Search occurs within the first length bytes
    ''' of buffer, or −1. Search becomes upper-case bytes in the system default encoding, and
    ''' ByteUpper upper-cases each buffer byte, so ASCII letters match in either case; length must
    ''' not exceed buffer.Length.
    ''' </summary>
    Function BytesLastIndexOf(ByVal buffer As Byte(), ByVal length As Integer, ByVal Search As String) As Integer
        If buffer Is Nothing Then Return -1
        If buffer.Length <= 0 Then Return -1
        Dim StartIndex As Integer = length

        Dim bSearch As Byte() = System.Text.Encoding.Default.GetBytes(Search.ToUpper())
        ' Candidate starts run downward from length minus the search length, so the first match
        ' found is the last one. With a buffer holding "abc%%EOF", length 8 and Search "%%eof",
        ' the scan starts at 3, all five bytes match, and 3 is returned; an empty Search returns
        ' length at once.
        For index As Integer = StartIndex - bSearch.Length To 0 Step -1
            Dim isMatch As Boolean = True
            For j As Integer = 0 To bSearch.Length - 1
                If Not (ByteUpper(buffer(index + j)) = bSearch(j)) Then
                    isMatch = False
                    Exit For
                End If
            Next
            If isMatch Then Return index
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Maps the bytes of a to z onto A to Z by subtracting 32, as 101 ("e") becomes 69 ("E"); any
    ''' other byte is returned unchanged.
    ''' </summary>
    Function ByteUpper(ByVal byteValue As Byte) As Byte
        Dim charValue As Char = Convert.ToChar(byteValue)
        If (charValue < "a") Or (charValue > "z") Then
            Return byteValue
        Else
            Return Convert.ToByte(byteValue - 32)
        End If
    End Function


    '下方的函数先不要弄，不然病毒

    ''' <summary>  
    ''' AES加密字符串  
    ''' </summary>  
    ''' <param name="SourceStr">待加密的字符串</param>  
    ''' <param name="myKey">密码，长度不限</param>  
    ''' <returns>返回加密后的字符串</returns>  
    ''' <remarks>需引用System.Security.Cryptography</remarks>  
    Public Function EncryptDes(ByVal SourceStr As String, Optional ByVal myKey As String = "", Optional ByVal myIV As String = "") As String
        If String.IsNullOrEmpty(myKey) Then
            myKey = "KEY_HERE"
        End If
        If String.IsNullOrEmpty(myIV) Then
            myIV = "IV__HERE"
        End If

        Dim aesAlg As Aes = Aes.Create()
        Dim inputByteArray As Byte() = Encoding.Default.GetBytes(SourceStr)

        ' The key text is hashed to a 256-bit AES key and the IV text to the 16-byte block size,
        ' so texts of any length are accepted.
        aesAlg.Key = SHA256.Create().ComputeHash(UTF8Encoding.UTF8.GetBytes(myKey))
        aesAlg.IV = MD5.Create().ComputeHash(UTF8Encoding.UTF8.GetBytes(myIV))
        Dim ms As New IO.MemoryStream()
        ' The StreamWriter encodes the text (UTF-8 by default) into the CryptoStream; Flush pushes
        ' it through, and FlushFinalBlock pads and writes the last block, without which its bytes
        ' would not reach ms.
        Dim cs As New CryptoStream(ms, aesAlg.CreateEncryptor(), CryptoStreamMode.Write)
        Dim sw As New IO.StreamWriter(cs)
        sw.Write(SourceStr)
        sw.Flush()
        cs.FlushFinalBlock()
        ms.Flush()
        ' GetBuffer returns the stream's internal array, which can be longer than the data
        ' written, so only the first ms.Length bytes are encoded.
        Return Convert.ToBase64String(ms.GetBuffer(), 0, ms.Length)
    End Function
    ''' <summary>  
    ''' AES解密字符串  
    ''' </summary>  
    ''' <param name="SourceStr">待解密的字符串</param>  
    ''' <param name="myKey">密码，和加密字符串时的密码相同</param>  
    ''' <returns>返回解密后的字符串，源串为空时返回源串</returns>  
    ''' <remarks>需引用System.Security.Cryptography</remarks>  
    Public Function DecryptDes(ByVal SourceStr As String, Optional ByVal myKey As String = "", Optional ByVal myIV As String = "") As String
        If String.IsNullOrEmpty(SourceStr) Then
            Return SourceStr
        End If
        If SourceStr = "" Then
            Return SourceStr
        End If
        If String.IsNullOrEmpty(myKey) Then
            myKey = "KEY_HERE"
        End If
        If String.IsNullOrEmpty(myIV) Then
            myIV = "IV__HERE"
        End If

        Dim aesAlg As Aes = Aes.Create()
        '把字符串放入byte数组  
        aesAlg.Key = SHA256.Create().ComputeHash(UTF8Encoding.UTF8.GetBytes(myKey))
        aesAlg.IV = MD5.Create().ComputeHash(UTF8Encoding.UTF8.GetBytes(myIV))

        Dim inputByteArray As Byte() = Convert.FromBase64String(SourceStr)
        '建立输入流  
        Dim ms As New IO.MemoryStream(inputByteArray)
        ' Reading the CryptoStream to its end decrypts every block and strips the padding that
        ' FlushFinalBlock added during encryption.
        Dim cs As New CryptoStream(ms, aesAlg.CreateDecryptor(), CryptoStreamMode.Read)
        Dim sr As New IO.StreamReader(cs)
        Return sr.ReadToEnd()
    End Function
    ''' <summary>
    ''' Encrypts with RijndaelManaged using MD5 hashes of the key and IV texts, so both are 16 bytes
    ''' and the key is 128-bit; AESDecrypt reverses it with the same texts, while DecryptDes derives
    ''' a different key through SHA-256. Null and empty arguments both raise ArgumentNullException.
    ''' </summary>
    Public Function AESEncrypt(ByVal sText As String, ByVal sKey As String, ByVal sIV As String) As String
        If sText Is Nothing OrElse sText.Length <= 0 Then
            Throw New ArgumentNullException("sText")
        End If
        If sKey Is Nothing OrElse sKey.Length <= 0 Then
            Throw New ArgumentNullException("sKey")
        End If
        If sIV Is Nothing OrElse sIV.Length <= 0 Then
            Throw New ArgumentNullException("sIV")
        End If


        Dim Encrypted As Byte()
        Using _Rijndael As New RijndaelManaged()
            Using _Md5 As New MD5CryptoServiceProvider()
                _Rijndael.Key = _Md5.ComputeHash(Encoding.UTF8.GetBytes(sKey))
                _Rijndael.IV = _Md5.ComputeHash(Encoding.UTF8.GetBytes(sIV))


                Dim _Encryptor As ICryptoTransform = _Rijndael.CreateEncryptor(_Rijndael.Key, _Rijndael.IV)
                Using _MemStream As New MemoryStream()
                    Using _CrypStream As New CryptoStream(_MemStream, _Encryptor, CryptoStreamMode.Write)
                        Using _SwEncrypt As New StreamWriter(_CrypStream)
                            _SwEncrypt.Write(sText)
                        End Using
                        ' Leaving the writer's Using block disposes the CryptoStream, which writes
                        ' the final padded block; ToArray still works on the closed MemoryStream,
                        ' so Encrypted holds the complete ciphertext.
                        Encrypted = _MemStream.ToArray()
                    End Using
                End Using
            End Using
        End Using

        Return Convert.ToBase64String(Encrypted)
    End Function

    ''' <summary>
    ''' Reverses AESEncrypt: the same MD5-derived key and IV are rebuilt from sKey and sIV, sWord is
    ''' Base64-decoded, and the decrypted bytes are read back as text; all three arguments must be
    ''' non-empty.
    ''' </summary>
    Public Function AESDecrypt(ByVal sWord As String, ByVal sKey As String, ByVal sIV As String) As String
        If sWord Is Nothing OrElse sWord.Length <= 0 Then

            Throw New ArgumentNullException("sWord")
        End If
        If sKey Is Nothing OrElse sKey.Length <= 0 Then

            Throw New ArgumentNullException("sKey")
        End If
        If sIV Is Nothing OrElse sIV.Length <= 0 Then

            Throw New ArgumentNullException("sIV")
        End If

        Dim PlainText As String = Nothing

        Using _Rijndael As New RijndaelManaged()
            Using _Md5 As New MD5CryptoServiceProvider()
                _Rijndael.Key = _Md5.ComputeHash(Encoding.UTF8.GetBytes(sKey))
                _Rijndael.IV = _Md5.ComputeHash(Encoding.UTF8.GetBytes(sIV))

                Dim _Decryptor As ICryptoTransform = _Rijndael.CreateDecryptor(_Rijndael.Key, _Rijndael.IV)
                Using _MemStream As New MemoryStream(Convert.FromBase64String(sWord))

                    Using _CrypStream As New CryptoStream(_MemStream, _Decryptor, CryptoStreamMode.Read)

                        Using _SerReader As New StreamReader(_CrypStream)
                            PlainText = _SerReader.ReadToEnd()
                        End Using
                    End Using
                End Using
            End Using
        End Using

        Return PlainText
    End Function

    ''' <summary>
    ''' Eighteen slots, indexes 0 to 17, that each serial routine fills with one character apiece
    ''' before joining them.
    ''' </summary>
    Public Machno(17) As String
    Public pcMemoryB As Long = 100
    Public Flag1 As Integer = 0

End Module
