Imports System.IO
Imports PDFsizeAID.Module1

Public Class Module1Tests
    <Fact>
    Public Sub IniRoundTripsKeepEachFunctionsConventions()
        ' A fresh temporary INI per run, deleted in Finally.
        Dim ini = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".ini")
        Try
            Assert.Equal("无", GetStrFromINI("单价", "A4", "无", ini))
            Assert.Equal(1, WriteStrINI("单价", "A4", "0.5", ini))
            Assert.Equal(1, WriteStrINI("单价", "A3加长", "3", ini))
            ' Writing "a4" replaces "A4", since keys match regardless of case, so reading A4 gives
            ' 0.8.
            Assert.Equal(1, WriteStrINI("单价", "a4", "0.8", ini))
            Assert.Equal("0.8", GetStrFromINI("单价", "A4", "", ini))
            Assert.Equal(3, GetIntFromINI("单价", "A3加长", 7, ini))
            ' A missing key gives the supplied default, 7.
            Assert.Equal(7, GetIntFromINI("单价", "A0", 7, ini))
            ' WriteOneString reports success as -1, unlike WriteStrINI's 1, and ReadOneString
            ' returns the value without its surrounding spaces.
            Assert.Equal(-1, WriteOneString("设置", "名称", "  打印店  ", ini))
            Assert.Equal("打印店", ReadOneString("设置", "名称", ini))
            ' A missing key reads as empty text.
            Assert.Equal("", ReadOneString("设置", "A4", ini))
        Finally
            File.Delete(ini)
        End Try
    End Sub

    <Fact>
    Public Sub PathHelpersSplitWindowsPaths()
        Assert.Equal("C:\打印\", PathGet("C:\打印\图纸.pdf"))
        ' Only the part after the last backslash is kept, and a name without a backslash comes
        ' back unchanged.
        Assert.Equal("图纸.pdf", StrTrimX("C:\打印\图纸.pdf"))
        Assert.Equal("a.pdf", StrTrimX("a.pdf"))
    End Sub

    <Fact>
    Public Sub FilterRemovesInjectionCharacters()
        ' Quotes, semicolons, spaces, %20, angle brackets and dashes are all removed, leaving only
        ' "abc".
        Assert.Equal("abc", Filter("a'; b%20<c>--"))
        Assert.Equal("", Filter(Nothing))
    End Sub

    <Fact>
    Public Sub DesAndAesRoundTrip()
        Assert.Equal("报价单 123", DecryptDes(EncryptDes("报价单 123")))
        Assert.Equal("报价单 123", DecryptDes(EncryptDes("报价单 123", "12345678", "87654321"), "12345678", "87654321"))
        ' 16 字节一组：AES，而非 8 字节一组的 DES
        Assert.Equal(16, Convert.FromBase64String(EncryptDes("1")).Length)
        Dim secret = AESEncrypt("报价单 123", "key", "iv")
        Assert.NotEqual("报价单 123", secret)
        Assert.Equal("报价单 123", AESDecrypt(secret, "key", "iv"))
        ' Empty plain text throws ArgumentNullException rather than returning empty.
        Assert.Throws(Of ArgumentNullException)(Function() AESEncrypt("", "key", "iv"))
    End Sub

    <Fact>
    Public Sub BytesLastIndexOfFindsTheLastMatchIgnoringAsciiCase()
        Dim buffer = System.Text.Encoding.ASCII.GetBytes("xyAbcXY%%EOF")
        ' The search covers only the first 7 bytes, "xyAbcXY", so the last case-insensitive "xy"
        ' is at 5.
        Assert.Equal(5, BytesLastIndexOf(buffer, 7, "xy"))
        ' The lower-case "%%eof" still matches "%%EOF" at index 7.
        Assert.Equal(7, BytesLastIndexOf(buffer, buffer.Length, "%%eof"))
        Assert.Equal(-1, BytesLastIndexOf(buffer, buffer.Length, "pdf"))
    End Sub
End Class
