''' <summary>
''' Stores one string in pos_dbs.txt, a relative path resolved against the working directory, and
''' reads it back. SaveFile replaces the whole file with the string's UTF-8 bytes. GetFileData reads
''' it in byte blocks, and GetFileDataN reads it in a single call.
''' </summary>
Public Class clsFile

    Private Const path As String = "pos_dbs.txt"

    Public Shared Sub SaveFile(ByVal data As String)

        If System.IO.File.Exists(path) = True Then
            System.IO.File.Delete(path)
        End If

        Dim fs As System.IO.FileStream = System.IO.File.Create(path)

        AddText(fs, data)
        fs.Close()
    End Sub
    Public Shared Function FileExists() As Boolean
        Return System.IO.File.Exists(path)
    End Function
    Public Shared Function GetFileData() As String

        Dim data As String = ""
        Dim fs As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' Bounds of 0 to 1024 make a 1025-byte buffer. Only the count actually read is decoded on
        ' each pass.
        Dim b(1024) As Byte
        Dim temp As New System.Text.UTF8Encoding(True)
        Dim count As Integer = fs.Read(b, 0, b.Length)

        While (count > 0)
            data += temp.GetString(b, 0, count)
            count = fs.Read(b, 0, b.Length)
        End While
        fs.Close()

        Return data
    End Function
    Private Shared Sub AddText(ByVal fs As System.IO.FileStream, ByVal value As String)
        ' GetBytes returns the encoded text only, without the byte-order mark, so the file is
        ' written without one.
        Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(value)
        fs.Write(info, 0, info.Length)
    End Sub

    Public Shared Function GetFileDataN() As String
        ' ReadAllText detects the file's encoding and returns the whole content at once.
        Dim content As String = My.Computer.FileSystem.ReadAllText(path)
        Return content
    End Function
End Class
