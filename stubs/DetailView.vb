' Stand-in for Resco.Controls.DetailView, ItemLink and ItemEventArgs, an outside .NET Compact
' Framework control that no registry serves: a list of labelled items, one under another, that
' reports which item was clicked.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms

Namespace Resco.Controls
    Public Class ItemLink
        Public Property Label As String
        Public Property LabelAlignment As HorizontalAlignment
        Public Property Name As String
        Public Property TextFont As Font
        Public Property Visible As Boolean = True
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs

        Public Sub New(ByVal index As Integer)
            Me.Index = index
        End Sub

        ''' <summary>The clicked item's position in Items, hidden items counted.</summary>
        Public ReadOnly Property Index As Integer
    End Class

    Public Class DetailView
        Inherits Control

        Private Const ItemHeight As Integer = 18
        Private ReadOnly itemList As New List(Of ItemLink)

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs)

        Public Property LabelWidth As Integer

        ''' <summary>Callers change items through this property, so the view repaints.</summary>
        Public ReadOnly Property Items As List(Of ItemLink)
            Get
                Invalidate()
                Return itemList
            End Get
        End Property

        Private Function VisibleItems() As List(Of ItemLink)
            Return itemList.FindAll(Function(item) item.Visible)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim top As Integer = 0
            For Each item As ItemLink In VisibleItems()
                Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
                If item.LabelAlignment = HorizontalAlignment.Center Then flags = flags Or TextFormatFlags.HorizontalCenter
                If item.LabelAlignment = HorizontalAlignment.Right Then flags = flags Or TextFormatFlags.Right
                TextRenderer.DrawText(e.Graphics, item.Label, If(item.TextFont, Font), _
                                      New Rectangle(2, top, LabelWidth - 2, ItemHeight), ForeColor, flags)
                top += ItemHeight
                e.Graphics.DrawLine(SystemPens.ControlDark, 0, top - 1, Width, top - 1)
            Next
        End Sub

        Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim shown As List(Of ItemLink) = VisibleItems()
            Dim row As Integer = e.Y \ ItemHeight
            If row < shown.Count Then RaiseEvent ItemClick(Me, New ItemEventArgs(itemList.IndexOf(shown(row))))
        End Sub
    End Class
End Namespace
