Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports cylaRia.int.ColorSelector
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the dialog as its caller and a user would, on a copy of the shipped settings file.
''' </summary>
Public Class ColorSelectorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets its own random temp folder and
    ''' settings copy, which Dispose removes afterwards.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly settings As String = Path.Combine(folder, "ColorSelector.xml")
    ''' <summary>
    ''' The colour that the shipped settings file holds for Color1; tests use it to check that
    ''' nothing was saved, or that it was restored.
    ''' </summary>
    Private ReadOnly stored As Color = Color.DarkOrange

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' The shipped file beside the test binary is copied, so tests that rewrite or save
        ' settings never change the original.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ColorSelector.xml"), settings)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' The culture is set before the form is built because the tests expect its texts to follow the
    ''' thread culture; tests run one at a time, so no other test sees this thread setting.
    ''' </summary>
    Private Function Open(Optional ByVal culture As String = "de-DE") As frm_pWColorSelector
        Thread.CurrentThread.CurrentCulture = New CultureInfo(culture)
        Dim form As New frm_pWColorSelector(settings)
        ' Show creates the window and raises Load before any assertion runs, and lets focus
        ' changes happen later.
        form.Show()
        Return form
    End Function

    ''' <summary>A mouse click at (x, y), raised as Windows Forms raises it: Click, then MouseClick.</summary>
    Private Shared Sub ClickAt(ByVal target As Control, ByVal x As Integer, ByVal y As Integer)
        ' OnClick and OnMouseClick are protected, so they are found by reflection on the runtime
        ' type; the stub controls hit-test in their OnMouseClick overrides.
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        target.GetType().GetMethod("OnClick", flags).Invoke(target, {EventArgs.Empty})
        target.GetType().GetMethod("OnMouseClick", flags).Invoke(target, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>Clicks detail-view item 0 to 5, whose rows are 18 pixels high.</summary>
    Private Shared Sub ClickItem(ByVal form As frm_pWColorSelector, ByVal index As Integer)
        ' y lands mid-row, e.g. item 2 gives 2 * 18 + 9 = 45, and 45 \ 18 = 2 in the DetailView
        ' stub; that stub counts only visible items, so the index matches Items only while none
        ' above it is hidden.
        ClickAt(form.detVwSelector, 20, index * 18 + 9)
    End Sub

    Private Sub ReplaceInSettings(ByVal text As String, ByVal replacement As String)
        ' A plain text replace; if the text is absent the file is written back unchanged.
        File.WriteAllText(settings, File.ReadAllText(settings).Replace(text, replacement))
    End Sub

    <Fact>
    Public Sub Open_ShowsStoredColoursAndTextsOfTheCulture()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        ' The second argument is expected to become the background of the form, the item list and
        ' pnlSelect.
        Using form As New frm_pWColorSelector(settings, Color.Beige)
            form.Show()
            Assert.Equal("Farben", form.Text)
            Assert.Equal("Tabellenüberschrift", form.detVwSelector.Items(2).Label)
            Assert.Equal({"Auswahl", "Abbrechen", "Übernehmen", "Standard", "Schaltfläche", "Menü"},
                         {form.cmdBack.Text, form.cmdCancel.Text, form.cmdSaveChanges.Text, form.cmdLoadStyle.Text, form.cmdColor6.Text, form.lblColor5.Text})
            ' Template 0's first cell shows the header text as a constant, and its back colour is
            ' the third colour.
            Dim header As Resco.Controls.Cell = form.advLstColor.Templates(0).CellTemplates(0)
            Assert.Equal("Tabellenüberschrift", header.CellSource.ConstantData)
            ' ARGB values are compared because Color equality also compares names, so a colour
            ' read from the file as a number would not equal Color.DarkOrange; the Beige check
            ' below compares whole Colors because those values are the ones passed in.
            Assert.Equal({stored.ToArgb, Color.White.ToArgb, Color.Gainsboro.ToArgb, Color.Cornsilk.ToArgb, Color.LightSalmon.ToArgb, Color.Linen.ToArgb},
                         {form.pnlColor1.BackColor.ToArgb, form.advLstColor.BackColor.ToArgb, header.BackColor.ToArgb,
                          form.advLstColor.Templates(0).CellTemplates(2).BackColor.ToArgb, form.pnlColor5.BackColor.ToArgb, form.cmdColor6.BackColor.ToArgb})
            Assert.Equal({Color.Beige, Color.Beige, Color.Beige}, {form.BackColor, form.detVwSelector.BackColor, form.pnlSelect.BackColor})
        End Using
    End Sub

    <Fact>
    Public Sub Open_UsesEnglishForAnUnknownLanguageAndHidesItemsWithoutDescription()
        ' Emptying Color5's description is expected to hide item 4, the fifth, while the others
        ' stay visible.
        ReplaceInSettings("<Color5>Menu</Color5>", "<Color5></Color5>")
        ' French has no texts in the file, so English is expected; the empty name gives the
        ' invariant culture, which also falls back to English.
        Using form As frm_pWColorSelector = Open("fr-FR")
            Assert.Equal("Colours", form.Text)
            Assert.Equal("Table header", form.detVwSelector.Items(2).Label)
            Assert.False(form.detVwSelector.Items(4).Visible)
            Assert.True(form.detVwSelector.Items(5).Visible)
        End Using
        Using form As frm_pWColorSelector = Open("")
            Assert.Equal("Colours", form.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickColour_SetsTheClickedItemsColourAndBackClosesThePalette()
        Using form As frm_pWColorSelector = Open()
            ' Item 2 stands for Color3; picking pnl1 must change only that colour and the header
            ' cell, leaving Color1 as stored.
            ClickItem(form, 2)
            Assert.True(form.pnlColorSelect.Visible)
            ClickAt(form.pnl1, 5, 5)
            Assert.Equal(form.pnl1.BackColor, form.GetColor3)
            Assert.Equal(form.pnl1.BackColor, form.advLstColor.Templates(0).CellTemplates(0).BackColor)
            Assert.Equal(stored.ToArgb, form.GetColor1.ToArgb)
            form.cmdBack.PerformClick()
            Assert.False(form.pnlColorSelect.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Palette_PagesForwardAndBackBy24Colours()
        Using form As frm_pWColorSelector = Open()
            ClickItem(form, 0)
            ' One forward page shifts the palette by 24 colours, so pnl24 shows DarkGoldenrod on
            ' page two and Transparent again after going back.
            form.cmdFF.PerformClick()
            Assert.Equal(Color.DarkGoldenrod, form.pnl24.BackColor)
            form.cmdRew.PerformClick()
            Assert.Equal(Color.Transparent, form.pnl24.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub Palette_StaysOnItsFirstAndLastPagesAndHidesPanelsPastTheLastColour()
        Using form As frm_pWColorSelector = Open()
            ClickItem(form, 0)
            ' Going back from the first page is expected to keep it, with every panel still shown.
            form.cmdRew.PerformClick()
            Assert.True(form.pnl24.Visible)
            Assert.Equal(Color.Transparent, form.pnl24.BackColor)
            ' After six forward presses the palette is expected on its last page, which fills pnl4
            ' to pnl24 and hides pnl1 to pnl3; one step back then shows Navy in pnl24.
            For page As Integer = 1 To 6
                form.cmdFF.PerformClick()
            Next
            Assert.Equal(Color.SeaGreen, form.pnl24.BackColor)
            Assert.Equal(Color.YellowGreen, form.pnl4.BackColor)
            Assert.False(form.pnl2.Visible Or form.pnl1.Visible Or form.pnl3.Visible)
            form.cmdRew.PerformClick()
            Assert.Equal(Color.Navy, form.pnl24.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub LoadStyle_ClickedSchemeSetsAllSixColoursAndTheListHidesOnLostFocus()
        Using form As frm_pWColorSelector = Open()
            form.cmdLoadStyle.PerformClick()
            Assert.True(form.ladvStyleSelect.Visible)
            ' 24 + 12 aims at the middle of the second row if rows are 24 pixels high, since the
            ' list stub hit-tests by adding up template heights from the top.
            ClickAt(form.ladvStyleSelect, 60, 24 + 12)
            Assert.False(form.ladvStyleSelect.Visible)
            Assert.Equal({Color.LightSteelBlue, Color.AliceBlue, Color.SteelBlue, Color.LightSkyBlue, Color.CornflowerBlue, Color.Lavender}.Select(Function(c) c.ToArgb),
                         {form.GetColor1, form.GetColor2, form.GetColor3, form.GetColor4, form.GetColor5, form.GetColor6}.Select(Function(c) c.ToArgb))
            form.cmdLoadStyle.PerformClick()
            ' Moving focus elsewhere and pumping messages lets the scheme list receive its
            ' LostFocus, which is expected to hide it.
            form.cmdCancel.Focus()
            Application.DoEvents()
            Assert.False(form.ladvStyleSelect.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesTheWorkingColoursAndEveryCloseSaves()
        Using form As frm_pWColorSelector = Open()
            ClickItem(form, 0)
            ' pnl1 on the first palette page is expected to be DarkBlue, which the save must write
            ' to the file as Color1.
            ClickAt(form.pnl1, 5, 5)
            form.cmdSaveChanges.PerformClick()
            Assert.Equal(DialogResult.OK, form.DialogResult)
            Assert.Equal(Color.DarkBlue.ToArgb, New pw_cls_Colors().GetUsedColors(settings)(0).ToArgb)
            ClickItem(form, 5)
            ' pnl3 is expected to be DarkCyan; Close alone, without the save button, must write it
            ' as Color6.
            ClickAt(form.pnl3, 5, 5)
            form.Close()
            Assert.Equal(Color.DarkCyan.ToArgb, form.GetColor6.ToArgb)
            Assert.Equal(Color.DarkCyan.ToArgb, New pw_cls_Colors().GetUsedColors(settings)(5).ToArgb)
        End Using
        Dim saved As New DataSet
        saved.ReadXml(settings)
        ' Saving must rewrite the values without adding or dropping rows in either table that
        ' ReadXml infers.
        Assert.Equal(3, saved.Tables("ColorDefinitions").Rows.Count)
        Assert.Equal(2, saved.Tables("ColorDescriptions").Rows.Count)
    End Sub

    <Fact>
    Public Sub Cancel_RestoresTheStoredColoursAndReturnsCancel()
        Using form As frm_pWColorSelector = Open()
            ClickItem(form, 0)
            ClickAt(form.pnl1, 5, 5)
            ' Cancel must bring the working colours back to the stored ones, and the later Close
            ' must neither save the picked colour nor change the Cancel result.
            form.cmdCancel.PerformClick()
            Assert.Equal(stored.ToArgb, form.GetColor1.ToArgb)
            form.Close()
            Assert.Equal(DialogResult.Cancel, form.DialogResult)
        End Using
        Assert.Equal(stored.ToArgb, New pw_cls_Colors().GetUsedColors(settings)(0).ToArgb)
    End Sub

    <Fact>
    Public Sub Resize_SwitchesBetweenPortraitAndLandscape()
        Using form As frm_pWColorSelector = Open()
            ' A form taller than wide gives the portrait layout of pnlSelect, a wider one the
            ' landscape layout.
            form.Size = New Size(300, 400)
            Assert.Equal(New Size(240, 288), form.pnlSelect.Size)
            form.Size = New Size(400, 300)
            Assert.Equal(New Size(320, 208), form.pnlSelect.Size)
        End Using
    End Sub

    <Fact>
    Public Sub ClickOutside_ClosesTheOpenSchemeListOrPalette()
        Using form As frm_pWColorSelector = Open()
            form.cmdLoadStyle.PerformClick()
            ' A click on the form outside the open scheme list, or on a colour panel outside the
            ' palette, is expected to close that list or palette.
            ClickAt(form, 400, 300)
            Assert.False(form.ladvStyleSelect.Visible)
            ClickItem(form, 0)
            ClickAt(form.pnlColor1, 5, 5)
            Assert.False(form.pnlColorSelect.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub GetUsedColors_ReturnsTheSavedColoursAndThrowsWithoutThem()
        Assert.Equal(Color.Linen.ToArgb, New pw_cls_Colors().GetUsedColors(settings)(5).ToArgb)
        ' A file with only Color1 lacks the other five colours, so GetUsedColors must throw; any
        ' exception type passes.
        File.WriteAllText(settings, "<ColorSettings><ColorDefinitions><Color1>-1</Color1></ColorDefinitions></ColorSettings>")
        Assert.ThrowsAny(Of Exception)(Function() New pw_cls_Colors().GetUsedColors(settings))
    End Sub
End Class
