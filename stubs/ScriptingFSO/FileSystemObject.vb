' Stand-in for the Windows Script Runtime's Scripting.FileSystemObject (scrrun.dll), reached by
' CreateObject("Scripting.FileSystemObject"): only GetFile(path).DateLastModified, the one member
' PeldeRel calls (frmFirmaEsterna.LeggiDataFile, FrmMenuWord.15), read from the real file.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.FileSystemObject"), ComVisible(True)>
    Public Class FileSystemObject

        ''' <summary>The file at Path; like the original, a missing file is an error.</summary>
        Public Function GetFile(ByVal Path As String) As File
            If Not System.IO.File.Exists(Path) Then Throw New FileNotFoundException("File not found", Path)
            Return New File(Path)
        End Function

    End Class

    Public Class File
        Private ReadOnly mPath As String

        Friend Sub New(ByVal Path As String)
            mPath = Path
        End Sub

        Public ReadOnly Property DateLastModified As Date
            Get
                Return System.IO.File.GetLastWriteTime(mPath)
            End Get
        End Property
    End Class

End Namespace
