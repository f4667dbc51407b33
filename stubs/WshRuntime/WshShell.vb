' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary, wshom.ocx) as
' ModPeldeRel.CreaCollegamento uses it: New WshShell, CreateShortcut(path), TargetPath, Save.
' Save writes a real, plain shortcut file at the given path: a desktop entry (as Linux desktops
' read it) naming the target with this system's separators, in place of the Windows .lnk format.
Imports System.IO
Imports System.Text

Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Sub Save()
    End Interface

    Public Class WshShell

        ''' <summary>A shortcut to be written at PathLink; nothing is on disk until Save.</summary>
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function

    End Class

    Public Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly mFullName As String
        Private mTargetPath As String = ""

        Friend Sub New(ByVal PathLink As String)
            mFullName = PathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
            Get
                Return mTargetPath
            End Get
            Set(ByVal value As String)
                mTargetPath = value
            End Set
        End Property

        Public Sub Save() Implements IWshShortcut.Save
            Dim Testo As New StringBuilder
            Testo.AppendLine("[Desktop Entry]")
            Testo.AppendLine("Type=Application")
            Testo.AppendLine("Name=" & Path.GetFileNameWithoutExtension(mFullName.Replace("\"c, "/"c)))
            Testo.AppendLine("Exec=""" & mTargetPath.Replace("\"c, Path.DirectorySeparatorChar) & """")
            File.WriteAllText(mFullName, Testo.ToString())
        End Sub

    End Class

End Namespace
