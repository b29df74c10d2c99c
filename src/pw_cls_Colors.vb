' Reads six packed ARGB integers from the first row of the XML file's "UsedColors" table and
' returns them as a Color array.
Imports System
Imports System.drawing
Imports system.Data

Public Class pw_cls_Colors

    Public Function GetUsedColors(ByVal XMLPath As String) As Color()
        'load colors
        Dim ds As New DataSet
        ds.ReadXml(XMLPath)

        ' Bound 5 gives six elements, one per column read below.
        Dim colors(5) As Color
        Dim dr As DataRow

        ' Only row zero is read; a missing table or row throws.
        dr = ds.Tables("UsedColors").Rows(0)
        ' Each column must convert to Integer, which FromArgb unpacks as alpha, red, green and
        ' blue.
        colors(0) = Color.FromArgb(CType(dr(0), Integer))
        colors(1) = Color.FromArgb(CType(dr(1), Integer))
        colors(2) = Color.FromArgb(CType(dr(2), Integer))
        colors(3) = Color.FromArgb(CType(dr(3), Integer))
        colors(4) = Color.FromArgb(CType(dr(4), Integer))
        colors(5) = Color.FromArgb(CType(dr(5), Integer))
        Return colors
    End Function



End Class
