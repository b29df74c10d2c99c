' Stand-in for OpenNETCF.Windows.Forms.ButtonEx and OpenNETCF.Drawing.ContentAlignment, outside
' .NET Compact Framework controls that no registry serves: a Windows Forms button with the members
' that the colour dialog uses.
Imports System.Drawing
Imports System.Windows.Forms

Namespace OpenNETCF.Drawing
    Public Enum ContentAlignment
        MiddleCenter = System.Drawing.ContentAlignment.MiddleCenter
    End Enum
End Namespace

Namespace OpenNETCF.Windows.Forms
    Public Class ButtonEx
        Inherits Button

        Public Property ActiveForeColor As Color
        Public Property BorderStyle As BorderStyle

        Public Shadows Property ImageAlign As OpenNETCF.Drawing.ContentAlignment
            Get
                Return CType(MyBase.ImageAlign, OpenNETCF.Drawing.ContentAlignment)
            End Get
            Set(ByVal value As OpenNETCF.Drawing.ContentAlignment)
                MyBase.ImageAlign = CType(value, System.Drawing.ContentAlignment)
            End Set
        End Property

        Public Shadows Property TextAlign As OpenNETCF.Drawing.ContentAlignment
            Get
                Return CType(MyBase.TextAlign, OpenNETCF.Drawing.ContentAlignment)
            End Get
            Set(ByVal value As OpenNETCF.Drawing.ContentAlignment)
                MyBase.TextAlign = CType(value, System.Drawing.ContentAlignment)
            End Set
        End Property
    End Class
End Namespace
