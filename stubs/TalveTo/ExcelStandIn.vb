' Part of the TalveTo stand-in (see ClsGartevexOffice.vb): the Excel application and workbook
' objects behind ClsGartevexOffice.ObjExcelApp / ObjExcelDoc, with only the members PeldeRel calls
' late-bound. Excel, a host program, can't be had: a workbook is the real file, kept as its bytes
' and written back as they are on save.
Imports System.IO

Namespace OfficeStandIn

    Public Class ExcelApplication
        Friend ReadOnly ListaCartelle As New List(Of ExcelWorkbook)
        Friend Attiva As ExcelWorkbook

        Public Property ScreenUpdating As Boolean = True
        Public ReadOnly Property Version As String = "16.0"

        Public ReadOnly Property Workbooks As WordCollection
            Get
                Return New WordCollection(ListaCartelle.ToArray())
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook As ExcelWorkbook
            Get
                Return Attiva
            End Get
        End Property
    End Class

    Public Class ExcelWorkbook
        Inherits DocumentoFile

        Private mContenuto() As Byte

        Public ReadOnly Property Parent As ExcelApplication

        Friend Sub New(ByVal pParent As ExcelApplication, ByVal Percorso As String, ByVal SolaLettura As Boolean)
            Parent = pParent
            FullName = Percorso
            [ReadOnly] = SolaLettura
            mContenuto = File.ReadAllBytes(Percorso)
        End Sub

        Public Sub Activate()
            Parent.Attiva = Me
        End Sub

        Public Overrides Sub Save()
            File.WriteAllBytes(FullName, mContenuto)
            Saved = True
        End Sub
    End Class

End Namespace
