' Stands in for the ComponentOne FlexGrid control (C1.Win.C1FlexGrid), which cannot be had here.
' This file: rows, columns, styles, cell ranges, enums and event arguments, written from the way
' the screens call them. The control itself is in C1FlexGrid.vb.
Namespace C1.Win.C1FlexGrid

    Public Delegate Sub RowColEventHandler(sender As Object, e As RowColEventArgs)

    Public Class RowColEventArgs
        Inherits EventArgs
        Public Sub New(row As Integer, col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
        Public ReadOnly Property Row As Integer
        Public ReadOnly Property Col As Integer
    End Class

    Public Enum SelectionModeEnum
        [Default]
        Row
    End Enum

    ''' <summary>
    ''' Only None is defined here, whereas C1FlexGrid's AllowSortingEnum also has values that let
    ''' the user sort the grid.
    ''' </summary>
    Public Enum AllowSortingEnum
        None
    End Enum

    Public Enum AllowResizingEnum
        None
        Rows
    End Enum

    Public Enum AllowDraggingEnum
        None
    End Enum

    Public Enum HighLightEnum
        Always
        WithFocus
    End Enum

    Public Enum AllowMergingEnum
        None
        Custom
    End Enum

    ''' Common part of a grid row and a grid column.
    Public Class RowCol
        Friend mGrid As C1FlexGrid
        Friend mIndex As Integer
        Friend mVisible As Boolean = True
        Private mStyle As CellStyle

        Public ReadOnly Property Index As Integer
            Get
                Return mIndex
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                mGrid.LayoutChanged()
            End Set
        End Property

        Public Property Style As CellStyle
            Get
                Return mStyle
            End Get
            Set(value As CellStyle)
                mStyle = value
                mGrid.Invalidate()
            End Set
        End Property

        Public Property ComboList As String
        Public Property AllowMerging As Boolean
    End Class

    Public Class Row
        Inherits RowCol
        Friend mData As Object()
        ''' <summary>
        ''' Height is a Friend field here, so code outside this assembly can neither read nor set a
        ''' row's height, unlike C1FlexGrid, where Row.Height is a public property.
        ''' </summary>
        Friend Height As Integer = -1
        Friend Images As New Dictionary(Of Integer, Image)

        Friend Sub New(grid As C1FlexGrid)
            mGrid = grid
        End Sub

        Default Public Property Item(col As Object) As Object
            Get
                Dim c As Integer = mGrid.ColIndex(col)
                If mData Is Nothing OrElse c >= mData.Length Then Return Nothing
                Return mData(c)
            End Get
            Set(value As Object)
                Dim c As Integer = mGrid.ColIndex(col)
                If mData Is Nothing OrElse mData.Length < mGrid.mCols.Count Then ReDim Preserve mData(mGrid.mCols.Count - 1)
                mData(c) = If(mIndex >= mGrid.Rows.Fixed, mGrid.mCols(c).Convert(value), value)
                mGrid.Invalidate()
            End Set
        End Property
    End Class

    Public Class Column
        Inherits RowCol
        ''' <summary>
        ''' Width, DataType and AllowEditing are Friend fields here, out of reach of code outside
        ''' this assembly, unlike C1FlexGrid, where Column exposes them as public properties.
        ''' </summary>
        Friend Width As Integer = -1
        Friend DataType As Type
        Friend AllowEditing As Boolean = True

        Friend Sub New(grid As C1FlexGrid, index As Integer)
            mGrid = grid
            mIndex = index
        End Sub

        Public Property Name As String

        ''' The caption is the column's cell in the fixed row 0.
        Public Property Caption As String
            Get
                Return CStr(mGrid.mRows(0)(mIndex))
            End Get
            Set(value As String)
                mGrid.mRows(0)(mIndex) = value
            End Set
        End Property

        ''' Converts a value stored in this column to its DataType; a value that does not convert is kept as given.
        Friend Function Convert(value As Object) As Object
            If DataType Is Nothing OrElse value Is Nothing OrElse IsDBNull(value) OrElse value.GetType() Is DataType Then Return value
            If TypeOf value Is String AndAlso CStr(value) = "" AndAlso DataType IsNot GetType(String) Then Return Nothing
            Try
                If DataType Is GetType(Boolean) Then Return CBool(value)
                Return System.Convert.ChangeType(value, DataType)
            Catch ex As Exception
                Return value
            End Try
        End Function
    End Class

    Public Class RowCollection
        Implements IEnumerable
        Private ReadOnly g As C1FlexGrid
        Private mDefaultSize As Integer

        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub

        ''' <summary>
        ''' Fixed is read-only and always 1 in this stub, unlike C1FlexGrid, where Rows.Fixed can be
        ''' set. Row 0 therefore always holds the captions, and Count never drops below 1.
        ''' </summary>
        Public ReadOnly Property Fixed As Integer = 1

        Public Property DefaultSize As Integer
            Get
                Return mDefaultSize
            End Get
            Set(value As Integer)
                mDefaultSize = value
                g.LayoutChanged()
            End Set
        End Property

        ''' Setting Count adds empty rows or drops rows from the end (Count = 1 leaves only the caption row).
        Public Property Count As Integer
            Get
                Return g.mRows.Count
            End Get
            Set(value As Integer)
                value = Math.Max(value, Fixed)
                While g.mRows.Count < value
                    g.mRows.Add(New Row(g))
                End While
                If g.mRows.Count > value Then g.mRows.RemoveRange(value, g.mRows.Count - value)
                g.RowsChanged()
            End Set
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Row
            Get
                Return g.mRows(index)
            End Get
        End Property

        Public Function Add() As Row
            Return Insert(g.mRows.Count)
        End Function

        Public Function Insert(index As Integer) As Row
            Dim r As New Row(g)
            g.mRows.Insert(index, r)
            g.RowsChanged()
            Return r
        End Function

        Public Sub Remove(index As Integer)
            g.mRows.RemoveAt(index)
            g.RowsChanged()
        End Sub

        Public Sub Remove(row As Row)
            Remove(row.Index)
        End Sub

        Public Sub RemoveRange(index As Integer, count As Integer)
            g.mRows.RemoveRange(index, count)
            g.RowsChanged()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return g.mRows.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class ColumnCollection
        Private ReadOnly g As C1FlexGrid

        Friend Sub New(grid As C1FlexGrid)
            g = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return g.mCols.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As Column
            Get
                Return g.mCols(index)
            End Get
        End Property

        ''' The column of that name, Nothing when there is none.
        Default Public ReadOnly Property Item(name As String) As Column
            Get
                Dim i As Integer = g.FindCol(name)
                Return If(i < 0, Nothing, g.mCols(i))
            End Get
        End Property
    End Class

    Public Class CellStyle
        Public Property BackColor As Color
        ''' <summary>
        ''' ForeColor is a Friend field here, so screens outside this assembly cannot set a style's
        ''' text colour, unlike C1FlexGrid, where CellStyle.ForeColor is a public property.
        ''' </summary>
        Friend ForeColor As Color
        Public Property WordWrap As Boolean
    End Class

    ''' Named cell styles; built from a definition string "Name{BackColor:...;ForeColor:...;WordWrap:True;}" & vbTab & ...
    Public Class CellStyleCollection
        Private ReadOnly mStyles As New Dictionary(Of String, CellStyle)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property Normal As CellStyle = Add("Normal")
        Public ReadOnly Property Alternate As CellStyle = Add("Alternate")
        Public ReadOnly Property EmptyArea As CellStyle = Add("EmptyArea")
        ''' <summary>
        ''' Fixed and Highlight are Friend here, unlike C1FlexGrid, where Styles.Fixed and
        ''' Styles.Highlight are public. Code outside this assembly can still reach them by name
        ''' through the default Item property, or by passing their attributes in the definition
        ''' string.
        ''' </summary>
        Friend ReadOnly Property Fixed As CellStyle = Add("Fixed")
        Friend ReadOnly Property Highlight As CellStyle = Add("Highlight")

        Public Sub New(styleDefinitions As String)
            Normal.BackColor = SystemColors.Window
            Normal.ForeColor = SystemColors.WindowText
            Fixed.BackColor = SystemColors.Control
            Fixed.ForeColor = SystemColors.ControlText
            Highlight.BackColor = SystemColors.Highlight
            Highlight.ForeColor = SystemColors.HighlightText
            EmptyArea.BackColor = SystemColors.AppWorkspace
            Parse(styleDefinitions)
        End Sub

        ''' Reads BackColor, ForeColor and WordWrap of each style named in the string; other attributes are ignored.
        Friend Sub Parse(definitions As String)
            If definitions Is Nothing Then Return
            For Each part As String In definitions.Split(ControlChars.Tab)
                Dim b As Integer = part.IndexOf("{"c)
                Dim e As Integer = part.LastIndexOf("}"c)
                If b < 1 OrElse e < b Then Continue For
                Dim st As CellStyle = Add(part.Substring(0, b).Trim())
                For Each kv As KeyValuePair(Of String, String) In InfoParser.Pairs(part.Substring(b + 1, e - b - 1))
                    Select Case kv.Key
                        Case "BackColor" : st.BackColor = InfoParser.ParseColor(kv.Value)
                        Case "ForeColor" : st.ForeColor = InfoParser.ParseColor(kv.Value)
                        Case "WordWrap" : st.WordWrap = (kv.Value = "True")
                    End Select
                Next
            Next
        End Sub

        ''' Adds a style of that name, or gives the existing one.
        Public Function Add(name As String) As CellStyle
            If Not mStyles.ContainsKey(name) Then mStyles(name) = New CellStyle
            Return mStyles(name)
        End Function

        Default Public ReadOnly Property Item(name As String) As CellStyle
            Get
                Return If(mStyles.ContainsKey(name), mStyles(name), Nothing)
            End Get
        End Property

    End Class

    Public Structure CellRange
        Friend g As C1FlexGrid
        Friend r1, c1, r2, c2 As Integer

        ''' Reads the top-left cell; setting writes every cell of the range.
        Public Property Data As Object
            Get
                Return g(r1, c1)
            End Get
            Set(value As Object)
                For r As Integer = r1 To r2
                    For c As Integer = c1 To c2
                        g(r, c) = value
                    Next
                Next
            End Set
        End Property

        Friend Function Contains(r As Integer, c As Integer) As Boolean
            Return r >= r1 AndAlso r <= r2 AndAlso c >= c1 AndAlso c <= c2
        End Function
    End Structure

    Public Class CellRangeCollection
        Friend ReadOnly mRanges As New List(Of CellRange)

        Public Sub Add(range As CellRange)
            mRanges.Add(range)
        End Sub
    End Class

    ''' Reads the "Key:Value;Key:""quoted; value"";" lists of ColumnInfo and style strings.
    Friend Module InfoParser
        Friend Function Pairs(s As String) As List(Of KeyValuePair(Of String, String))
            Dim list As New List(Of KeyValuePair(Of String, String))
            Dim i As Integer = 0
            While i < s.Length
                Dim k As Integer = s.IndexOf(":"c, i)
                If k < 0 Then Exit While
                Dim v As String
                Dim e As Integer
                If k + 1 < s.Length AndAlso s(k + 1) = """"c Then
                    e = s.IndexOf(""""c, k + 2)
                    If e < 0 Then e = s.Length
                    v = s.Substring(k + 2, e - k - 2)
                    e = s.IndexOf(";"c, e)
                Else
                    e = s.IndexOf(";"c, k + 1)
                    v = s.Substring(k + 1, If(e < 0, s.Length, e) - k - 1)
                End If
                list.Add(New KeyValuePair(Of String, String)(s.Substring(i, k - i).Trim(), v))
                If e < 0 Then Exit While
                i = e + 1
            End While
            Return list
        End Function

        Friend Function ParseColor(s As String) As Color
            Try
                Return CType(System.ComponentModel.TypeDescriptor.GetConverter(GetType(Color)).ConvertFromInvariantString(s.Trim()), Color)
            Catch ex As Exception
                Return Color.Empty
            End Try
        End Function
    End Module

End Namespace
