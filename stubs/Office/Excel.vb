' Stand-in for Microsoft Excel's COM interop (Microsoft.Office.Interop.Excel). There is no Excel
' here: opening a workbook checks that the file can be read, as Excel would, and does nothing else.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public Property Visible As Boolean
        Public Property UserControl As Boolean
        Public ReadOnly Property Workbooks As New Workbooks
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Public Function Open(ByVal Filename As String) As Workbook
            Global.System.IO.File.OpenRead(Filename).Dispose()
            Return New Workbook With {.FullName = Global.System.IO.Path.GetFullPath(Filename)}
        End Function
    End Class

    Public Class Workbook
        Public Property FullName As String
    End Class
End Namespace
