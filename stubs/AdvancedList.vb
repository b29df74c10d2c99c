' Stand-in for Resco.Controls.AdvancedList and its row templates, an outside .NET Compact Framework
' control that no registry serves: it draws its rows, each through a row template of cells, and
' reports which row was clicked.
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Namespace Resco.Controls
    Public Enum SelectionMode
        MultiSelectExtended
    End Enum

    Public Enum Alignment
        TopLeft
        MiddleCenter
    End Enum

    Public Class CellSource
        ''' <summary>Text shown in every row; when it is Nothing, the row's value in ColumnName.</summary>
        Public Property ConstantData As String
        Public Property ColumnName As String
    End Class

    Public Class Cell
        Public Property AutoHeight As Boolean
        ''' <summary>Place in the row; a width of -1 reaches the right edge of the list.</summary>
        Public Property Bounds As Rectangle
        Public ReadOnly Property CellSource As New CellSource
        Public Property Name As String
        Public Property BackColor As Color
    End Class

    Public Class TextCell
        Inherits Cell
        Public Property Alignment As Alignment
        Public Property TextFont As Font
    End Class

    Public Class ImageCell
        Inherits Cell
        Public Property AutoTransparent As Boolean
        Public Property ImageIndex As Integer
        Public Property ImageList As ImageList
    End Class

    Public Class RowTemplate
        Public ReadOnly Property CellTemplates As New List(Of Cell)
        Public Property Height As Integer
    End Class

    Public Class Row
        Private ReadOnly values As Object()

        ''' <summary>
        ''' The real Resco Row switches a selected row to the template at selectedTemplateIndex;
        ''' this stub drops that argument and keeps no selection, so each row always draws with its
        ''' TemplateIndex.
        ''' </summary>
        Public Sub New(ByVal templateIndex As Integer, ByVal selectedTemplateIndex As Integer, ByVal values As Object())
            Me.TemplateIndex = templateIndex
            Me.values = values
        End Sub

        Public ReadOnly Property TemplateIndex As Integer

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return values(index)
            End Get
        End Property
    End Class

    Public Class CellEventArgs
        Inherits EventArgs

        Public Sub New(ByVal dataRow As Object)
            Me.DataRow = dataRow
        End Sub

        ''' <summary>The clicked row: a Row of DataRows, or a DataRow of the DataSource table.</summary>
        Public ReadOnly Property DataRow As Object
    End Class

    Public Class AdvancedList
        Inherits Control

        Private ReadOnly templateList As New List(Of RowTemplate)

        Public Event CellClick(ByVal sender As Object, ByVal e As CellEventArgs)

        Public ReadOnly Property DataRows As New List(Of Row)
        ''' <summary>A DataTable whose rows are shown instead of DataRows, each with template 0.</summary>
        Public Property DataSource As Object
        Public Property SelectionMode As SelectionMode

        ''' <summary>Callers change templates through this property, so the list repaints.</summary>
        Public ReadOnly Property Templates As List(Of RowTemplate)
            Get
                Invalidate()
                Return templateList
            End Get
        End Property

        Private Function ShownRows() As IEnumerable
            Dim table As DataTable = TryCast(DataSource, DataTable)
            If table IsNot Nothing Then Return table.Rows
            Return DataRows
        End Function

        Private Function TemplateOf(ByVal row As Object) As RowTemplate
            Dim listRow As Row = TryCast(row, Row)
            Return templateList(If(listRow Is Nothing, 0, listRow.TemplateIndex))
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim top As Integer = 0
            For Each row As Object In ShownRows()
                Dim template As RowTemplate = TemplateOf(row)
                For Each cell As Cell In template.CellTemplates
                    Dim area As Rectangle = cell.Bounds
                    area.Offset(0, top)
                    If area.Width = -1 Then area.Width = ClientSize.Width - area.X
                    If Not cell.BackColor.IsEmpty Then
                        Using brush As New SolidBrush(cell.BackColor)
                            e.Graphics.FillRectangle(brush, area)
                        End Using
                    End If
                    If TypeOf cell Is ImageCell Then
                        With CType(cell, ImageCell)
                            e.Graphics.DrawImage(.ImageList.Images(.ImageIndex), area.Location)
                        End With
                    Else
                        Dim text As TextCell = CType(cell, TextCell)
                        Dim flags As TextFormatFlags = TextFormatFlags.Left
                        If text.Alignment = Alignment.MiddleCenter Then
                            flags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
                        End If
                        Dim shown As Object = text.CellSource.ConstantData
                        If shown Is Nothing Then shown = row(text.CellSource.ColumnName)
                        TextRenderer.DrawText(e.Graphics, shown.ToString, If(text.TextFont, Font), area, ForeColor, flags)
                    End If
                Next
                top += template.Height
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim bottom As Integer = 0
            For Each row As Object In ShownRows()
                bottom += TemplateOf(row).Height
                If e.Y < bottom Then
                    RaiseEvent CellClick(Me, New CellEventArgs(row))
                    Exit Sub
                End If
            Next
        End Sub
    End Class
End Namespace
