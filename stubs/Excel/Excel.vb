' Stand-in for Microsoft Excel (ProgId "Excel.Application"), reached late-bound through CreateObject
' and GetObject. Workbooks.Open reads an .xls file with ExcelDataReader; made visible, it shows the
' cells of its sheets in a plain window. Only the members the plug-in calls.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports ExcelDataReader

<ProgId("Excel.Application"), ComVisible(True)>
Public Class Application
    Private ReadOnly m_Workbooks As New Workbooks(Me)
    Private m_Window As Form

    ''' <summary>How many instances run, each from its start until Quit, as Excel's processes do.</summary>
    Public Shared Property Running As Integer

    Public Sub New()
        Running += 1
    End Sub

    Public Property ActiveWorkbook As Workbook

    Public ReadOnly Property ActiveSheet As Worksheet
        Get
            Return ActiveWorkbook.ActiveSheet
        End Get
    End Property

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return m_Workbooks
        End Get
    End Property

    Public Function Worksheets(ByVal index As Object) As Worksheet
        Return ActiveWorkbook.Sheets(index)
    End Function

    Public Property Visible As Boolean
        Get
            Return m_Window IsNot Nothing AndAlso m_Window.Visible
        End Get
        Set(value As Boolean)
            If value AndAlso m_Window Is Nothing Then
                m_Window = New Form With {.Name = "Excel", .Text = "Excel", .Size = New Size(800, 500)}
                m_Window.Controls.Add(New DataGridView With {.Name = "dgCells", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False})
                m_Window.Show()
                ShowCells()
            ElseIf Not value AndAlso m_Window IsNot Nothing Then
                m_Window.Hide()
            End If
        End Set
    End Property

    ''' <summary>Shows the cells of the active sheet in the window, rows and columns numbered from 1.</summary>
    Friend Sub ShowCells()
        If m_Window Is Nothing OrElse ActiveWorkbook Is Nothing Then Return
        Dim sheet As Worksheet = ActiveSheet
        Dim grid = DirectCast(m_Window.Controls("dgCells"), DataGridView)
        m_Window.Text = "Excel - " & sheet.Name
        Dim table As New DataTable
        Dim columns As Integer = If(sheet.CellValues.Count = 0, 0, sheet.CellValues.Keys.Max(Function(k) k.Item2))
        Dim rows As Integer = If(sheet.CellValues.Count = 0, 0, sheet.CellValues.Keys.Max(Function(k) k.Item1))
        For column As Integer = 1 To columns
            table.Columns.Add(column.ToString(), GetType(String))
        Next
        For row As Integer = 1 To rows
            table.Rows.Add(Enumerable.Range(1, columns).Select(Function(c) sheet.Cells(row, c).Text).ToArray())
        Next
        grid.DataSource = table
    End Sub

    Public Sub Quit()
        Running -= 1
        If m_Window IsNot Nothing Then m_Window.Close()
        m_Window = Nothing
    End Sub
End Class

Public Class Workbooks
    Private ReadOnly m_Application As Application

    Friend Sub New(ByVal application As Application)
        m_Application = application
    End Sub

    Public Function Add() As Workbook
        Return Activate(New Workbook(m_Application))
    End Function

    ''' <summary>Reads every sheet of an .xls or .xlsx file.</summary>
    Public Function Open(ByVal fileName As String) As Workbook
        Dim book As New Workbook(m_Application)
        book.SheetList.Clear()
        Using stream As FileStream = File.Open(fileName, FileMode.Open, FileAccess.Read)
            Using reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim sheet As New Worksheet(book, reader.Name)
                    Dim row As Integer = 0
                    While reader.Read()
                        row += 1
                        For column As Integer = 0 To reader.FieldCount - 1
                            If reader.GetValue(column) IsNot Nothing Then sheet.CellValues(Tuple.Create(row, column + 1)) = reader.GetValue(column)
                        Next
                    End While
                    book.SheetList.Add(sheet)
                Loop While reader.NextResult()
            End Using
        End Using
        book.ActiveSheet = book.SheetList(0)
        Return Activate(book)
    End Function

    Private Function Activate(ByVal book As Workbook) As Workbook
        m_Application.ActiveWorkbook = book
        m_Application.ShowCells()
        Return book
    End Function
End Class

Public Class Workbook
    Friend ReadOnly Application As Application
    Friend ReadOnly SheetList As New List(Of Worksheet)
    Friend ActiveSheet As Worksheet

    Friend Sub New(ByVal application As Application)
        Me.Application = application
        SheetList.Add(New Worksheet(Me, "Tabelle1"))
        ActiveSheet = SheetList(0)
    End Sub

    Public ReadOnly Property Sheets(ByVal index As Object) As Worksheet
        Get
            ' Only a number is accepted here: a sheet name such as "Tabelle1" fails in CInt with
            ' an InvalidCastException, unlike Excel, which also finds a sheet by its name.
            Return SheetList(CInt(index) - 1)
        End Get
    End Property

    ''' <summary>
    ''' SaveChanges is ignored and nothing is ever written to disk, unlike Excel, which saves the
    ''' workbook when SaveChanges is True.
    ''' </summary>
    Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
        If Application.ActiveWorkbook Is Me Then Application.ActiveWorkbook = Nothing
    End Sub
End Class

Public Class Worksheet
    Private ReadOnly m_Book As Workbook
    Private m_Name As String

    ''' <summary>The values of the cells that are not empty, by (row, column) from 1.</summary>
    Friend ReadOnly CellValues As New Dictionary(Of Tuple(Of Integer, Integer), Object)
    Friend ReadOnly NumberFormats As New Dictionary(Of Integer, String)

    Friend Sub New(ByVal book As Workbook, ByVal name As String)
        m_Book = book
        m_Name = name
    End Sub

    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(value As String)
            m_Name = value
            Changed()
        End Set
    End Property

    Friend Sub Changed()
        m_Book.Application.ShowCells()
    End Sub

    Public Sub [Select]()
        m_Book.ActiveSheet = Me
    End Sub

    Public Function Cells(ByVal row As Integer, ByVal column As Integer) As Range
        Return New Range(Me, row, column, row, column)
    End Function

    ''' <summary>A range by address, e.g. "A1:AZ540" or "E:E" (whole columns).</summary>
    Public Function Range(ByVal address As String) As Range
        Dim parts As String() = address.ToUpperInvariant().Split(":"c)
        Dim first As Match = Regex.Match(parts(0), "^([A-Z]+)(\d*)$")
        Dim last As Match = Regex.Match(parts(parts.Length - 1), "^([A-Z]+)(\d*)$")
        Return New Range(Me, If(first.Groups(2).Value = "", 1, CInt(first.Groups(2).Value)), ColumnNumber(first.Groups(1).Value),
                         If(last.Groups(2).Value = "", 1048576, CInt(last.Groups(2).Value)), ColumnNumber(last.Groups(1).Value))
    End Function

    Public Function Columns(ByVal address As String) As Range
        Return Range(address)
    End Function

    ''' <summary>From A1 to the last cell that holds a value.</summary>
    Public ReadOnly Property UsedRange As Range
        Get
            ' The range always starts at A1 here, while Excel's UsedRange starts at the top-left
            ' cell in use.
            If CellValues.Count = 0 Then Return New Range(Me, 1, 1, 1, 1)
            Return New Range(Me, 1, 1, CellValues.Keys.Max(Function(k) k.Item1), CellValues.Keys.Max(Function(k) k.Item2))
        End Get
    End Property

    Private Shared Function ColumnNumber(ByVal letters As String) As Integer
        Return letters.Aggregate(0, Function(n, c) n * 26 + (AscW(c) - AscW("A"c) + 1))
    End Function
End Class

Public Class Range
    Private ReadOnly m_Sheet As Worksheet
    Private ReadOnly m_Top, m_Left, m_Bottom, m_Right As Integer

    Friend Sub New(ByVal sheet As Worksheet, ByVal top As Integer, ByVal left As Integer, ByVal bottom As Integer, ByVal right As Integer)
        m_Sheet = sheet
        m_Top = top
        m_Left = left
        m_Bottom = bottom
        m_Right = right
    End Sub

    ''' <summary>The value of the first cell, Nothing when it is empty.</summary>
    Public ReadOnly Property Value As Object
        Get
            Dim result As Object = Nothing
            m_Sheet.CellValues.TryGetValue(Tuple.Create(m_Top, m_Left), result)
            Return result
        End Get
    End Property

    ''' <summary>The first cell as it is displayed.</summary>
    Public ReadOnly Property Text As String
        Get
            ' The stored value is formatted only by the current culture and the column's
            ' NumberFormat is ignored, unlike Excel, where Text shows the cell as its number
            ' format displays it.
            Return Convert.ToString(Value, Globalization.CultureInfo.CurrentCulture)
        End Get
    End Property

    ''' <summary>The cells as a 2-D array with both bounds from 1.</summary>
    Public Property Value2 As Object
        Get
            ' A single cell also gives a 1-by-1 array here, unlike Excel, which returns a plain
            ' value for one cell. Stored dates also stay as they were read, not turned into
            ' numbers as Excel's Value2 does.
            Dim values As Array = Array.CreateInstance(GetType(Object), {m_Bottom - m_Top + 1, m_Right - m_Left + 1}, {1, 1})
            For Each cell In m_Sheet.CellValues
                If cell.Key.Item1 >= m_Top AndAlso cell.Key.Item1 <= m_Bottom AndAlso cell.Key.Item2 >= m_Left AndAlso cell.Key.Item2 <= m_Right Then
                    values.SetValue(cell.Value, cell.Key.Item1 - m_Top + 1, cell.Key.Item2 - m_Left + 1)
                End If
            Next
            Return values
        End Get
        Set(value As Object)
            ' A single value such as a string throws an InvalidCastException here, unlike Excel,
            ' which writes that value into every cell of the range.
            Dim values As Array = DirectCast(value, Array)
            For row As Integer = m_Top To m_Bottom
                For column As Integer = m_Left To m_Right
                    SetCell(row, column, values.GetValue(row - m_Top + values.GetLowerBound(0), column - m_Left + values.GetLowerBound(1)))
                Next
            Next
            m_Sheet.Changed()
        End Set
    End Property

    Private Sub SetCell(ByVal row As Integer, ByVal column As Integer, ByVal value As Object)
        Dim key = Tuple.Create(row, column)
        If value Is Nothing OrElse IsDBNull(value) Then
            m_Sheet.CellValues.Remove(key)
        Else
            m_Sheet.CellValues(key) = If(m_Sheet.NumberFormats.ContainsKey(column) AndAlso m_Sheet.NumberFormats(column) = "@", value.ToString(), value)
        End If
    End Sub

    Public Property NumberFormat As String
        Get
            Return If(m_Sheet.NumberFormats.ContainsKey(m_Left), m_Sheet.NumberFormats(m_Left), "General")
        End Get
        Set(value As String)
            For column As Integer = m_Left To m_Right
                m_Sheet.NumberFormats(column) = value
            Next
        End Set
    End Property

    Public ReadOnly Property EntireColumn As Range
        Get
            Return New Range(m_Sheet, 1, m_Left, 1048576, m_Right)
        End Get
    End Property

    ''' <summary>Column widths are the window's: nothing to fit.</summary>
    Public Sub AutoFit()
    End Sub
End Class
