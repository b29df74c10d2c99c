''' <summary>
''' Lets the user pick six colours, loads them from an XML file and writes them back to that file,
''' choosing each colour from a paged palette or all six at once from a named scheme. The
''' constructor and Load read the file into dsetColors, copy the UsedColors row into the six working
''' colours, and have BuildScreen label and preview them from the ColorDescriptions row for the
''' current language. Clicking a detVwSelector item records in currSelect which colour to edit and
''' opens the palette. A palette click replaces that colour and rebuilds the screen, while a
''' ColorDefinitions row replaces all six. colCounter is shared by the palette and its paging
''' buttons, and the GetColor properties expose the result to the caller.
''' </summary>
Public Class frm_pWColorSelector
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Uses a white background and otherwise behaves like the two-argument constructor.
    ''' </summary>
    Public Sub New(ByVal XMLPathName As String)
        Me.New(XMLPathName, Color.White)
    End Sub

    ''' <summary>
    ''' XMLPath must be assigned before ReadColors, which reads that file and then calls
    ''' BuildScreen, so labels and previews are already filled when construction ends; Load fills
    ''' them a second time.
    ''' </summary>
    Public Sub New(ByVal XMLPathName As String, ByVal formBackColor As System.Drawing.Color)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        XMLPath = XMLPathName

        Me.BackColor = formBackColor
        detVwSelector.BackColor = formBackColor
        pnlSelect.BackColor = formBackColor
        Call ReadColors()
    End Sub

#End Region
#Region " Daten "
#Region " aktuell verwendete Farben "
    ''' <summary>
    ''' Working colours 1 to 6 match the Color1 to Color6 columns and detVwSelector items 0 to 5.
    ''' They hold Color.Empty until a read succeeds.
    ''' </summary>
    Dim wkColor1 As Color
    Dim wkColor2 As Color
    Dim wkColor3 As Color
    Dim wkColor4 As Color
    Dim wkColor5 As Color
    Dim wkColor6 As Color
#End Region
#End Region
    Private XMLPath As String
    ''' <summary>
    ''' Only the first two letters of the culture name are kept, so "de-DE" becomes "de", which is
    ''' matched against the Language column. The invariant culture has no name and gets the English row.
    ''' </summary>
    Dim currCulture As String = Mid(Globalization.CultureInfo.CurrentCulture.ToString, 1, 2)
    ''' <summary>
    ''' The detVwSelector index (0 to 5) of the colour that the next palette click replaces; set by
    ''' ItemClick and read by pnlColors_Click.
    ''' </summary>
    Private currSelect As Integer
    ''' <summary>
    ''' Holds every table read from the XML file, and setMyColor writes the whole set back, so
    ''' descriptions and schemes are rewritten together with the colours.
    ''' </summary>
    Private dsetColors As New System.Data.DataSet
    ''' <summary>
    ''' Index into Color's public property list that the first palette panel shows; it moves in
    ''' steps of 24.
    ''' </summary>
    Private colCounter As Integer = 0
    Private colors As New pw_cls_Colors
    Private WithEvents mnuIt As System.Windows.Forms.MenuItem
#Region " Property's "
    ''' <summary>
    ''' The GetColor properties return the working colours as they stand; after Cancel these are the
    ''' values reloaded from the file.
    ''' </summary>
    Public ReadOnly Property GetColor1() As Color
        Get
            Return wkColor1
        End Get
    End Property
    Public ReadOnly Property GetColor2() As Color
        Get
            Return wkColor2
        End Get
    End Property
    Public ReadOnly Property GetColor3() As Color
        Get
            Return wkColor3
        End Get
    End Property
    Public ReadOnly Property GetColor4() As Color
        Get
            Return wkColor4
        End Get
    End Property
    Public ReadOnly Property GetColor5() As Color
        Get
            Return wkColor5
        End Get
    End Property

    Public ReadOnly Property GetColor6() As Color
        Get
            Return wkColor6
        End Get
    End Property
#End Region
    Private Function ReadColors()
        Try
            ' ReadXml adds rows to tables that already exist, so clearing first makes Rows(0) the
            ' row just read rather than one left over from an earlier read.
            dsetColors.Clear()
            dsetColors.ReadXml(XMLPath)
            With dsetColors.Tables("UsedColors").Rows(0)
                wkColor1 = color.FromArgb(CInt(.Item(0)))
                wkColor2 = color.FromArgb(CInt(.Item(1)))
                wkColor3 = color.FromArgb(CInt(.Item(2)))
                wkColor4 = color.FromArgb(CInt(.Item(3)))
                wkColor5 = color.FromArgb(CInt(.Item(4)))
                wkColor6 = color.FromArgb(CInt(.Item(5)))
            End With
        Catch
        End Try
        ' Runs even when reading failed, in which case the working colours keep whatever values
        ' they had before.
        Call BuildScreen()
    End Function
    Private Sub BuildScreen()
        Dim dRow As DataRow
        Try
            ' If no row matches the language, indexing the empty result throws and the English row
            ' is used instead; with currCulture "fr" and no French row, the English texts appear.
            dRow = dsetColors.Tables("ColorDescriptions").Select( _
                                     "Language = '" & currCulture & "'")(0)
        Catch ex As Exception
            dRow = dsetColors.Tables("ColorDescriptions").Select( _
                                          "Language = 'EN'")(0)
        End Try
        With dRow
            ' An empty description hides that selector item and leaves its preview control as it
            ' was; otherwise the description becomes the item label and the preview shows the
            ' working colour.
            If .Item("Color1") = "" Then
                detVwSelector.Items(0).Visible = False
            Else
                detVwSelector.Items(0).Label = .Item("Color1")
                detVwSelector.Items(0).Visible = True
                pnlColor1.BackColor = wkColor1
            End If
            If .Item("Color2") = "" Then
                detVwSelector.Items(1).Visible = False
            Else
                detVwSelector.Items(1).Label = .Item("Color2")
                detVwSelector.Items(1).Visible = True
                advLstColor.BackColor = wkColor2
                ' Colours 2 to 4 share advLstColor's first template: Color3 goes in cell 0, Color2
                ' in cell 1 and Color4 in cell 2, and each cell shows its description as constant
                ' text.
                advLstColor.Templates(0).CellTemplates(1).BackColor = wkColor2
                advLstColor.Templates(0).CellTemplates(1).CellSource.ConstantData = .Item("Color2")
            End If
            If .Item("Color3") = "" Then
                detVwSelector.Items(2).Visible = False
            Else
                detVwSelector.Items(2).Label = .Item("Color3")
                detVwSelector.Items(2).Visible = True
                advLstColor.Templates(0).CellTemplates(0).BackColor = wkColor3
                advLstColor.Templates(0).CellTemplates(0).CellSource.ConstantData = .Item("Color3")
            End If
            If .Item("Color4") = "" Then
                detVwSelector.Items(3).Visible = False
            Else
                detVwSelector.Items(3).Label = .Item("Color4")
                detVwSelector.Items(3).Visible = True
                advLstColor.Templates(0).CellTemplates(2).BackColor = wkColor4
                advLstColor.Templates(0).CellTemplates(2).CellSource.ConstantData = .Item("Color4")
            End If
            If .Item("Color5") = "" Then
                detVwSelector.Items(4).Visible = False
            Else
                detVwSelector.Items(4).Label = .Item("Color5")
                detVwSelector.Items(4).Visible = True
                pnlColor5.BackColor = wkColor5
                lblColor5.Text = .Item("Color5")
            End If
            If .Item("Color6") = "" Then
                detVwSelector.Items(5).Visible = False
            Else
                detVwSelector.Items(5).Label = .Item("Color6")
                detVwSelector.Items(5).Visible = True
                cmdColor6.BackColor = wkColor6
                ' The button caption comes from the cmdButtonColor column, not from the Color6
                ' description.
                cmdColor6.Text = .Item("cmdButtonColor")
            End If
            ' The scheme list is rebound to every ColorDefinitions row on each rebuild, and its
            ' background follows colour 1.
            ladvStyleSelect.DataSource = dsetColors.Tables("ColorDefinitions")
            ladvStyleSelect.BackColor = wkColor1

            Me.Text = .Item("FormCaption").ToString
            cmdBack.Text = CStr(.Item("cmdColorListSELECT"))
            cmdCancel.Text = CStr(.Item("cmdCancel"))
            cmdSaveChanges.Text = CStr(.Item("cmdSaveChanges"))
            cmdLoadStyle.Text = CStr(.Item("cmdLoadStyles"))

        End With
    End Sub


    Private Sub frm_pwColorSelector_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MaximizeBox = False
        cmdBack.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        cmdBack.TextAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        ' Fills the palette page at the current offset, which is 0 on first show, then reads the
        ' file again so the dataset and previews match it at display time.
        Call FillColorList()
        Call ReadColors()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks the Panels inside pnlColorSelect in control order and gives each one the next named
    ''' colour, starting at colCounter. A Panel whose lookup fails is hidden.
    ''' </summary>
    Private Function FillColorList()
        Dim aControl As Control
        Dim aColorInfo As Color
        Dim anArray As System.Reflection.PropertyInfo()
        ' GetValue with Nothing as the index reads static colour properties such as Color.Red.
        ' Properties that do not return a Color (for example R or Name) fail the cast below.
        anArray = aColorInfo.GetType.GetProperties()
        Dim aCtrColor As Integer = colCounter
        For Each aControl In pnlColorSelect.Controls
            If TypeOf (aControl) Is Panel Then
                Try
                    aControl.BackColor = _
               CType(anArray(aCtrColor).GetValue(aColorInfo, Nothing), Color)
                    aControl.Visible = True

                    ' The index advances only after a success, so after a failure the next panel
                    ' retries the same index; with colCounter 24, the first panel shows property
                    ' 24 and the next one property 25.
                    aCtrColor += 1
                Catch
                    aControl.Visible = False
                End Try
            End If
        Next
    End Function
    ''' <summary>
    ''' Stores the six working colours as ARGB integers in the UsedColors row and writes the dataset
    ''' to XMLPath.
    ''' </summary>
    Private Sub setMyColor()
        Try
            With dsetColors.Tables("UsedColors").Rows(0)
                .Item(0) = wkColor1.ToArgb
                .Item(1) = wkColor2.ToArgb
                .Item(2) = wkColor3.ToArgb
                .Item(3) = wkColor4.ToArgb
                .Item(4) = wkColor5.ToArgb
                .Item(5) = wkColor6.ToArgb


            End With
        Catch ex As Exception

        End Try
        ' The file is written even when updating the row failed, using the dataset as it stands.
        dsetColors.WriteXml(XMLPath)
    End Sub

    Private Sub detVwSelector_ItemClick(ByVal sender As Object, ByVal e As Resco.Controls.ItemEventArgs) Handles detVwSelector.ItemClick
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If
        ' Every opening of the palette starts on its first page.
        colCounter = 0
        Call FillColorList()
        pnlColorSelect.BringToFront()
        pnlColorSelect.Visible = True
        pnlColorSelect.Focus()

        currSelect = e.Index
    End Sub

    ''' <summary>
    ''' Closes the palette without changing any colour.
    ''' </summary>
    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        pnlColorSelect.Visible = False
    End Sub

    Private Sub cmdSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveChanges.Click
        ' Setting DialogResult closes the modal form; the save happens first so the file holds the
        ' new colours.
        Call setMyColor()
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub cmdLoadStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoadStyle.Click
        ladvStyleSelect.Visible = True
        ladvStyleSelect.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Reloading discards the unsaved picks. The closing save then writes back the values just
        ' read, so the stored colours and the GetColor properties match the file as it was.
        Call ReadColors()
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdFF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFF.Click
        ' Six pages of 24 cover offsets 0 to 143. Past that the offset stays on the shown last
        ' page, which is not refilled.
        colCounter += 24
        If colCounter > 143 Then       '(6*24)-1
            colCounter -= 24
        Else
            Call FillColorList()
        End If
    End Sub

    Private Sub cmdRew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRew.Click
        ' cmdFF and ItemClick keep colCounter at a multiple of 24 between 0 and 120, so a step
        ' back from a nonzero value never goes below 0; for example 48 becomes 24 and shows the
        ' second page.
        If colCounter = 0 Then
            Exit Sub
        Else
            colCounter -= 24
            Call FillColorList()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the working colour chosen by currSelect with the clicked panel's colour. Any other
    ''' currSelect value changes nothing but still rebuilds.
    ''' </summary>
    Private Sub pnlColors_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles pnl13.Click, pnl14.Click, pnl15.Click, pnl16.Click, pnl17.Click, _
                pnl18.Click, pnl19.Click, pnl20.Click, pnl21.Click, pnl22.Click, _
                pnl23.Click, pnl24.Click, pnl1.Click, pnl2.Click, pnl3.Click, _
                pnl4.Click, pnl5.Click, pnl6.Click, pnl7.Click, pnl8.Click, _
                pnl9.Click, pnl10.Click, pnl11.Click, pnl12.Click

        Select Case currSelect
            Case 0
                wkColor1 = CType(sender, Panel).BackColor

            Case 1

                wkColor2 = CType(sender, Panel).BackColor
            Case 2
                wkColor3 = CType(sender, Panel).BackColor
            Case 3
                wkColor4 = CType(sender, Panel).BackColor
            Case 4
                wkColor5 = CType(sender, Panel).BackColor
            Case 5
                wkColor6 = CType(sender, Panel).BackColor
        End Select
        ' The palette stays open so the user can try further picks, while BuildScreen refreshes
        ' labels and previews.
        Call BuildScreen()
    End Sub


    Private Sub ladvStyleSelect_CellClick(ByVal sender As Object, ByVal e As Resco.Controls.CellEventArgs) Handles ladvStyleSelect.CellClick
        Dim dRow As DataRow

        ' Column 6 of the clicked row is taken as the scheme name, and single quotes are doubled
        ' for the filter expression, so Sea's Edge becomes 'Sea''s Edge'. The first matching
        ' ColorDefinitions row supplies all six colours.
        dRow = dsetColors.Tables("ColorDefinitions").Select("ColorSchemeName ='" & Replace(e.DataRow(6) & "", "'", "''") & "'")(0)
        With dRow
            wkColor1 = color.FromArgb(CInt(.Item("Color1")))
            wkColor2 = color.FromArgb(CInt(.Item("Color2")))
            wkColor3 = color.FromArgb(CInt(.Item("Color3")))
            wkColor4 = color.FromArgb(CInt(.Item("Color4")))
            wkColor5 = color.FromArgb(CInt(.Item("Color5")))
            wkColor6 = color.FromArgb(CInt(.Item("Color6")))
        End With
        Call BuildScreen()
        ladvStyleSelect.Visible = False
    End Sub

    Private Sub ladvStyleSelect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ladvStyleSelect.LostFocus
        ' Hides the scheme list when it loses focus, so it behaves like a popup.
        ladvStyleSelect.Visible = False
    End Sub

    ''' <summary>
    ''' A click outside the overlays closes one of them. The scheme list is checked first, so when
    ''' both are open a single click closes only the list.
    ''' </summary>
    Private Sub pnlColor1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlColor1.Click
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If
    End Sub

    Private Sub pnlColor5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlColor5.Click
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If

    End Sub

    Private Sub lblColor5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblColor5.Click
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If
    End Sub

    Private Sub detVwSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles detVwSelector.Click
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If
    End Sub

    Private Sub frm_pWColorSelector_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If ladvStyleSelect.Visible = True Then
            ladvStyleSelect.Visible = False
        ElseIf pnlColorSelect.Visible Then
            pnlColorSelect.Visible = False
        End If
    End Sub

    Private Sub frm_pWColorSelector_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A form taller than wide gets the portrait layout, and a square form gets the landscape
        ' one; for example 240 by 320 is portrait, with pnlSelect at 240 by 288 and the buttons in
        ' a row at y 256.
        If Me.Height > Me.Width Then
            pnlSelect.Size = New Size(240, 288)
            pnlColor1.Location = New Point(8, 136)
            pnlColor1.Size = New Size(224, 112)
            advLstColor.Size = New Size(128, 80)
            advLstColor.Location = New Point(3, 27)
            cmdColor6.Location = New Point(144, 72)
            pnlColor5.Location = New Point(0, 0)
            pnlColor5.Size = New Size(224, 24)
            cmdLoadStyle.Location = New Point(4, 256)
            cmdSaveChanges.Location = New Point(80, 256)
            cmdCancel.Location = New Point(154, 256)
            cmdCancel.Size = New Size(80, 32)
            ladvStyleSelect.Location = New Point(4, 181)
        Else
            pnlSelect.Size = New Size(320, 208)
            pnlColor1.Location = New Point(8, 130)
            pnlColor1.Size = New Size(304, 78)
            advLstColor.Size = New Size(181, 78)
            advLstColor.Location = New Point(3, 0)
            cmdColor6.Location = New Point(208, 37)
            pnlColor5.Location = New Point(184, 0)
            pnlColor5.Size = New Size(224, 24)
            cmdLoadStyle.Location = New Point(240, 88)
            cmdSaveChanges.Location = New Point(240, 8)
            cmdCancel.Location = New Point(240, 48)
            cmdCancel.Size = New Size(72, 32)
            ladvStyleSelect.Location = New Point(180, 13)
        End If
    End Sub

    Private Sub frm_pWColorSelector_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Every close saves the current working colours, including a close after Save, which
        ' therefore writes the file twice. The dialog result stays as the close set it.
        Call setMyColor()
    End Sub
End Class
