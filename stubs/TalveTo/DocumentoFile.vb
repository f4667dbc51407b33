' Part of the TalveTo stand-in (see ClsGartevexOffice.vb): what a Word document and an Excel
' workbook share, a real file with its name, read-only and saved flags.
Imports System.IO

Namespace OfficeStandIn

    Public MustInherit Class DocumentoFile
        Public Property FullName As String
        Public Property [ReadOnly] As Boolean
        Public Property Saved As Boolean = True

        Public ReadOnly Property Name As String
            Get
                Return Path.GetFileName(FullName.Replace("\"c, "/"c))
            End Get
        End Property

        Public MustOverride Sub Save()

        Public Sub SaveAs(ByVal FileName As String)
            FullName = FileName
            Save()
        End Sub
    End Class

End Namespace
