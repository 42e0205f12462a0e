' STAND-IN for Adobe Acrobat DC's automation objects, a host program that is not rebuilt here.
' CreateObject finds these classes by their ProgId. Only the members FormPrint calls. It prints
' nothing: each print request it receives becomes one line in AcrobatStub.log beside the exe:
' file, printer, copies, duplex, reverse order, page handling (tab-separated).
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("AcroExch.AVDoc")>
Public Class AVDoc
    Private file As String

    Public Function Open(path As String, title As String) As Boolean
        file = path
        Return IO.File.Exists(path)
    End Function

    Public Function GetPDDoc() As Object
        Return New PDDoc With {.file = file}
    End Function

    Public Function Close(noSave As Boolean) As Boolean
        file = Nothing
        Return True
    End Function
End Class

<ProgId("AcroExch.PDDoc")>
Public Class PDDoc
    Friend file As String

    Public Function GetJSObject() As Object
        Return New JSObject With {.file = file}
    End Function
End Class

Public Class JSObject
    Friend file As String

    Public Function getPrintParams() As Object
        Return New PrintParams()
    End Function

    Public Sub print(params As PrintParams)
        Dim log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "AcrobatStub.log")
        IO.File.AppendAllText(log, String.Join(vbTab, file, params.printerName, params.NumCopies, params.DuplexType,
                                               params.reversePages, params.pageHandling) & vbLf)
    End Sub
End Class

Public Class PrintParams
    Public printerName As String = ""
    Public NumCopies As Integer = 1
    Public DuplexType As String = "Simplex"
    Public reversePages As Boolean
    Public pageHandling As String = "shrink"
    Public interactive As String = "full"
    Public ReadOnly constants As New PrintConstants()
End Class

Public Class PrintConstants
    Public ReadOnly duplexTypes As New DuplexTypes()
    Public ReadOnly handling As New Handling()
    Public ReadOnly interactionLevel As New InteractionLevel()
End Class

Public Class DuplexTypes
    Public ReadOnly Simplex As String = "Simplex"
    Public ReadOnly DuplexFlipLongEdge As String = "DuplexFlipLongEdge"
End Class

Public Class Handling
    Public ReadOnly none As String = "none"
    Public ReadOnly fit As String = "fit"
End Class

Public Class InteractionLevel
    Public ReadOnly silent As String = "silent"
End Class
