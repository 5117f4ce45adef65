' Stand-in for Microsoft Excel (a host program driven through Microsoft.Office.Interop.Excel),
' holding only the types and members the program calls. A workbook keeps the cells written to it,
' and SaveAs writes them as tab-separated text to the path given.
Imports System.IO

Namespace Global.Microsoft.Office.Interop.Excel
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks
        Public Property DisplayAlerts As Boolean = True

        Public Sub Quit()
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Public Function Add(Optional template As Object = Nothing) As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets

        Public Sub Close(Optional saveChanges As Object = Nothing, Optional fileName As Object = Nothing, Optional routeWorkbook As Object = Nothing)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly named As New Dictionary(Of String, Worksheet)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(name As Object) As Object
            Get
                ' Any name, even one never added, gives a worksheet here, where Excel throws for a
                ' missing sheet. An index such as 1 becomes a sheet named "1" rather than Excel's
                ' first sheet.
                If Not named.ContainsKey(CStr(name)) Then named(CStr(name)) = New Worksheet
                Return named(CStr(name))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Public ReadOnly Property Cells As New Range

        Public Sub SaveAs(fileName As String, ParamArray options() As Object)
            File.WriteAllText(fileName, Cells.AsText())
        End Sub
    End Class

    Public Class Range
        Private ReadOnly values As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Default Public Property Item(row As Object, column As Object) As Object
            Get
                Dim v As Object = Nothing
                values.TryGetValue(Tuple.Create(CInt(row), CInt(column)), v)
                Return v
            End Get
            Set(value As Object)
                values(Tuple.Create(CInt(row), CInt(column))) = value
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        Public Sub AutoFit()
        End Sub

        Public Function AsText() As String
            Dim sb As New System.Text.StringBuilder
            If values.Count = 0 Then Return ""
            Dim lastRow = values.Keys.Max(Function(k) k.Item1)
            Dim lastCol = values.Keys.Max(Function(k) k.Item2)
            For r As Integer = 1 To lastRow
                Dim cells As New List(Of String)
                For c As Integer = 1 To lastCol
                    cells.Add(If(Item(r, c), "").ToString)
                Next
                sb.AppendLine(String.Join(vbTab, cells))
            Next
            Return sb.ToString
        End Function
    End Class
End Namespace
