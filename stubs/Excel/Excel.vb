' Stand-in for the Excel host's interop assembly (Microsoft.Office.Interop.Excel): only the
' members the ExportExcel routines call. Not a spreadsheet program: it keeps the cells written
' (Range(x).Select sets the active cell, ActiveCell.FormulaR1C1 = v stores v there) and
' SaveWorkspace writes the active worksheet as a CSV file in the current folder.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private Books As New Workbooks()
        Private Selected As Range
        Public Visible As Boolean
        Public ScreenUpdating As Boolean = True

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return Books
            End Get
        End Property

        Friend ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Books.Active.Worksheets(1)
            End Get
        End Property

        ''' <summary>
        ''' Cell2 is ignored, so this always gives the single cell named by Cell1; in Excel,
        ''' Range(Cell1, Cell2) spans the block between the two cells.
        ''' </summary>
        Public ReadOnly Property Range(ByVal Cell1 As Object, Optional ByVal Cell2 As Object = Nothing) As Range
            Get
                Return New Range(Me, ActiveSheet, CStr(Cell1))
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Range
            Get
                If Selected Is Nothing Then Selected = Range("A1")
                Return Selected
            End Get
        End Property

        Friend Sub SelectCell(ByVal Cell As Range)
            Selected = Cell
        End Sub

        ' Writes the active worksheet as CSV, named from Filename when one is given.
        Public Sub SaveWorkspace(Optional ByVal Filename As Object = Nothing)
            Dim Name As String = "Workbook1.csv"
            If Filename IsNot Nothing AndAlso CStr(Filename) <> "" Then Name = Path.GetFileNameWithoutExtension(CStr(Filename)) & ".csv"
            ActiveSheet.SaveCsv(Path.Combine(Directory.GetCurrentDirectory(), Name))
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Friend Active As Workbook

        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Active = New Workbook()
            Return Active
        End Function
    End Class

    Public Class Workbook
        Private Sheet As New Worksheet()

        Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
            Get
                ' Each workbook here holds one sheet and only index 1 is accepted; Excel's
                ' Worksheets also takes a sheet name.
                If CInt(Index) <> 1 Then Throw New ArgumentOutOfRangeException("Index")
                Return Sheet
            End Get
        End Property
    End Class

    Public Class Worksheet
        Friend Cells As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

        Friend Sub SaveCsv(ByVal FileName As String)
            Dim Rows As Integer = 0, Cols As Integer = 0
            For Each r In Cells
                Rows = Math.Max(Rows, r.Key)
                For Each c In r.Value.Keys
                    Cols = Math.Max(Cols, c)
                Next
            Next
            Using w As New StreamWriter(FileName)
                For r As Integer = 1 To Rows
                    Dim Line(Cols - 1) As String
                    For c As Integer = 1 To Cols
                        Dim v As Object = Nothing
                        If Cells.ContainsKey(r) AndAlso Cells(r).TryGetValue(c, v) AndAlso v IsNot Nothing Then
                            Dim s As String = Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
                            If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                            Line(c - 1) = s
                        End If
                    Next
                    w.WriteLine(String.Join(",", Line))
                Next
            End Using
        End Sub
    End Class

    Public Class Range
        Private App As Application
        Private Sheet As Worksheet
        Private Row, Col As Integer

        ' Address is a single cell such as "A1" or "$B$12".
        Friend Sub New(ByVal Owner As Application, ByVal Ws As Worksheet, ByVal Address As String)
            App = Owner : Sheet = Ws
            ' Letters and digits are gathered wherever they stand and other characters are
            ' skipped, so "A1:B2" gives one cell, column 28 and row 12, where Excel would give a
            ' two-by-two block.
            For Each ch As Char In Address.ToUpperInvariant()
                If ch >= "A"c And ch <= "Z"c Then
                    Col = Col * 26 + AscW(ch) - 64
                ElseIf Char.IsDigit(ch) Then
                    Row = Row * 10 + AscW(ch) - 48
                End If
            Next
            If Row < 1 Or Col < 1 Then Throw New ArgumentException("Address")
        End Sub

        Public Function [Select]() As Object
            App.SelectCell(Me)
            Return True
        End Function

        Public Property FormulaR1C1 As Object
            Get
                Dim v As Object = Nothing
                If Sheet.Cells.ContainsKey(Row) Then Sheet.Cells(Row).TryGetValue(Col, v)
                Return v
            End Get
            Set(ByVal value As Object)
                If Not Sheet.Cells.ContainsKey(Row) Then Sheet.Cells(Row) = New Dictionary(Of Integer, Object)
                Sheet.Cells(Row)(Col) = value
            End Set
        End Property
    End Class

End Namespace
