' clHash: SHA-1 / SHA-256 of a file as upper-case hex text (CalcolaSHA1, ModPeldeRel.Servizi.vb).
Imports System.Security.Cryptography

Namespace Global.GartevexCrypt

    ''' <summary>
    ''' Both public functions open the file read-only and return its digest as upper-case hex with
    ''' no separators.
    ''' </summary>
    Public Class clHash

        Public Function GetSHA1_Hash(ByVal pPathFile As String) As String
            Using alg As HashAlgorithm = SHA1.Create()
                Return HashFile(alg, pPathFile)
            End Using
        End Function

        Public Function GetSHA256_Hash(ByVal pPathFile As String) As String
            Using alg As HashAlgorithm = SHA256.Create()
                Return HashFile(alg, pPathFile)
            End Using
        End Function

        Private Function HashFile(ByVal alg As HashAlgorithm, ByVal pPathFile As String) As String
            Using fs As New IO.FileStream(pPathFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                ' BitConverter.ToString gives pairs like "3F-A0". Dropping the dashes leaves 40
                ' characters for SHA-1 and 64 for SHA-256. A missing file throws from the
                ' FileStream constructor.
                Return BitConverter.ToString(alg.ComputeHash(fs)).Replace("-", "")
            End Using
        End Function

    End Class

End Namespace
