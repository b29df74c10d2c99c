' Example caller: opens the colour dialog on a settings file (by default the copy beside this
' program), then prints the dialog result, the dialog's six colours and those read back from the file.
Imports System.Drawing
Imports cylaRia.int.ColorSelector

Module Program
    <STAThread()>
    Sub Main(ByVal args As String())
        Dim path As String = If(args.Length > 0, args(0), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ColorSelector.xml"))
        Using dialog As New frm_pWColorSelector(path)
            Console.WriteLine(dialog.ShowDialog().ToString)
            For Each shown As Color In {dialog.GetColor1, dialog.GetColor2, dialog.GetColor3, dialog.GetColor4, dialog.GetColor5, dialog.GetColor6}
                Console.WriteLine(shown)
            Next
        End Using
        For Each saved As Color In New pw_cls_Colors().GetUsedColors(path)
            Console.WriteLine(saved)
        Next
    End Sub
End Module
