' Stand-in for Windows' Scripting.FileSystemObject, which has no COM here: CreateObject finds
' this class by its ProgId. Only what MedirFolder calls: GetFolder(path).Size, the bytes of
' every file below the folder. Windows paths are taken as they come, "\" separating.
<System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
Public Class FileSystemObject

    Public Function GetFolder(ByVal path As String) As Folder
        Return New Folder With {.Path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)}
    End Function

    Public Class Folder
        Public Path As String

        Public ReadOnly Property Size As Long
            Get
                Dim total As Long = 0
                For Each archivo As String In IO.Directory.GetFiles(Path, "*", IO.SearchOption.AllDirectories)
                    total += New IO.FileInfo(archivo).Length
                Next
                Return total
            End Get
        End Property
    End Class
End Class
