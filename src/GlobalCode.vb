''' <summary>
''' Keeps one shared EmpNo string for the whole program, Nothing until assigned.
''' </summary>
Public Class globalCode
    Public Shared EmpNo As String
End Class
