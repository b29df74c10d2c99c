Partial Class frm_pWColorSelector
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents pnlSelect As System.Windows.Forms.Panel
    Friend WithEvents detVwSelector As Resco.Controls.DetailView
    Friend WithEvents pnlColorSelect As System.Windows.Forms.Panel
    Friend WithEvents cmdCancel As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents cmdBack As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents cmdSaveChanges As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents pnl2 As System.Windows.Forms.Panel
    Friend WithEvents pnl3 As System.Windows.Forms.Panel
    Friend WithEvents pnl4 As System.Windows.Forms.Panel
    Friend WithEvents pnl5 As System.Windows.Forms.Panel
    Friend WithEvents pnl6 As System.Windows.Forms.Panel
    Friend WithEvents pnl12 As System.Windows.Forms.Panel
    Friend WithEvents pnl11 As System.Windows.Forms.Panel
    Friend WithEvents pnl10 As System.Windows.Forms.Panel
    Friend WithEvents pnl8 As System.Windows.Forms.Panel
    Friend WithEvents pnl7 As System.Windows.Forms.Panel
    Friend WithEvents pnl9 As System.Windows.Forms.Panel
    Friend WithEvents pnl18 As System.Windows.Forms.Panel
    Friend WithEvents pnl17 As System.Windows.Forms.Panel
    Friend WithEvents pnl16 As System.Windows.Forms.Panel
    Friend WithEvents pnl14 As System.Windows.Forms.Panel
    Friend WithEvents pnl13 As System.Windows.Forms.Panel
    Friend WithEvents pnl15 As System.Windows.Forms.Panel
    Friend WithEvents pnl24 As System.Windows.Forms.Panel
    Friend WithEvents pnl23 As System.Windows.Forms.Panel
    Friend WithEvents pnl22 As System.Windows.Forms.Panel
    Friend WithEvents pnl20 As System.Windows.Forms.Panel
    Friend WithEvents pnl19 As System.Windows.Forms.Panel
    Friend WithEvents pnl21 As System.Windows.Forms.Panel
    Friend WithEvents pnl1 As System.Windows.Forms.Panel
    Friend WithEvents cmdRew As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents cmdFF As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents pnlColor5 As System.Windows.Forms.Panel
    Friend WithEvents pnlColor1 As System.Windows.Forms.Panel
    Friend WithEvents cmdColor6 As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents advLstColor As Resco.Controls.AdvancedList
    Friend WithEvents cmdLoadStyle As OpenNETCF.Windows.Forms.ButtonEx
    Friend WithEvents lblColor5 As System.Windows.Forms.Label
    Friend WithEvents ladvStyleSelect As Resco.Controls.AdvancedList
    Friend WithEvents iLstStyle As System.Windows.Forms.ImageList

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frm_pWColorSelector))
        Dim ItemLink1 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim ItemLink2 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim ItemLink3 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim ItemLink4 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim ItemLink5 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim ItemLink6 As Resco.Controls.ItemLink = New Resco.Controls.ItemLink
        Dim RowTemplate1 As Resco.Controls.RowTemplate = New Resco.Controls.RowTemplate
        Dim RowTemplate4 As Resco.Controls.RowTemplate = New Resco.Controls.RowTemplate
        Dim TextCell1 As Resco.Controls.TextCell = New Resco.Controls.TextCell
        Dim TextCell2 As Resco.Controls.TextCell = New Resco.Controls.TextCell
        Dim TextCell3 As Resco.Controls.TextCell = New Resco.Controls.TextCell
        Dim ImageCell3 As Resco.Controls.ImageCell = New Resco.Controls.ImageCell
        Dim TextCell6 As Resco.Controls.TextCell = New Resco.Controls.TextCell
        Me.iLstStyle = New System.Windows.Forms.ImageList
        Me.detVwSelector = New Resco.Controls.DetailView
        Me.pnlSelect = New System.Windows.Forms.Panel
        Me.cmdLoadStyle = New OpenNETCF.Windows.Forms.ButtonEx
        Me.cmdSaveChanges = New OpenNETCF.Windows.Forms.ButtonEx
        Me.cmdCancel = New OpenNETCF.Windows.Forms.ButtonEx
        Me.pnlColorSelect = New System.Windows.Forms.Panel
        Me.cmdRew = New OpenNETCF.Windows.Forms.ButtonEx
        Me.pnl24 = New System.Windows.Forms.Panel
        Me.pnl23 = New System.Windows.Forms.Panel
        Me.pnl22 = New System.Windows.Forms.Panel
        Me.pnl20 = New System.Windows.Forms.Panel
        Me.pnl19 = New System.Windows.Forms.Panel
        Me.pnl21 = New System.Windows.Forms.Panel
        Me.pnl18 = New System.Windows.Forms.Panel
        Me.pnl17 = New System.Windows.Forms.Panel
        Me.pnl16 = New System.Windows.Forms.Panel
        Me.pnl14 = New System.Windows.Forms.Panel
        Me.pnl13 = New System.Windows.Forms.Panel
        Me.pnl15 = New System.Windows.Forms.Panel
        Me.pnl12 = New System.Windows.Forms.Panel
        Me.pnl11 = New System.Windows.Forms.Panel
        Me.pnl10 = New System.Windows.Forms.Panel
        Me.pnl8 = New System.Windows.Forms.Panel
        Me.pnl7 = New System.Windows.Forms.Panel
        Me.pnl9 = New System.Windows.Forms.Panel
        Me.pnl6 = New System.Windows.Forms.Panel
        Me.pnl5 = New System.Windows.Forms.Panel
        Me.pnl4 = New System.Windows.Forms.Panel
        Me.pnl2 = New System.Windows.Forms.Panel
        Me.pnl1 = New System.Windows.Forms.Panel
        Me.pnl3 = New System.Windows.Forms.Panel
        Me.cmdFF = New OpenNETCF.Windows.Forms.ButtonEx
        Me.cmdBack = New OpenNETCF.Windows.Forms.ButtonEx
        Me.pnlColor1 = New System.Windows.Forms.Panel
        Me.pnlColor5 = New System.Windows.Forms.Panel
        Me.lblColor5 = New System.Windows.Forms.Label
        Me.cmdColor6 = New OpenNETCF.Windows.Forms.ButtonEx
        Me.advLstColor = New Resco.Controls.AdvancedList
        Me.ladvStyleSelect = New Resco.Controls.AdvancedList
        Me.iLstStyle.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.iLstStyle.ImageSize = New System.Drawing.Size(24, 24)
        Me.detVwSelector.ForeColor = System.Drawing.SystemColors.ControlText
        ItemLink1.Label = "Hintergrund"
        ItemLink1.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink1.Name = "txtBackColor"
        ItemLink1.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        ItemLink2.Label = "Tabellenhintergrund"
        ItemLink2.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink2.Name = "txtTableBackColor"
        ItemLink2.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        ItemLink3.Label = "Tabellenüberschrift"
        ItemLink3.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink3.Name = "txtBackColorHeader"
        ItemLink3.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        ItemLink4.Label = "ausgewählte Zeile"
        ItemLink4.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink4.Name = "txtBackColorRow"
        ItemLink4.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        ItemLink5.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink5.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        ItemLink6.LabelAlignment = System.Windows.Forms.HorizontalAlignment.Left
        ItemLink6.TextFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.detVwSelector.Items.Add(ItemLink1)
        Me.detVwSelector.Items.Add(ItemLink2)
        Me.detVwSelector.Items.Add(ItemLink3)
        Me.detVwSelector.Items.Add(ItemLink4)
        Me.detVwSelector.Items.Add(ItemLink5)
        Me.detVwSelector.Items.Add(ItemLink6)
        Me.detVwSelector.LabelWidth = 113
        Me.detVwSelector.Location = New System.Drawing.Point(8, 8)
        Me.detVwSelector.Size = New System.Drawing.Size(224, 112)
        Me.pnlSelect.Controls.Add(Me.cmdLoadStyle)
        Me.pnlSelect.Controls.Add(Me.cmdSaveChanges)
        Me.pnlSelect.Controls.Add(Me.cmdCancel)
        Me.pnlSelect.Controls.Add(Me.pnlColorSelect)
        Me.pnlSelect.Controls.Add(Me.pnlColor1)
        Me.pnlSelect.Controls.Add(Me.detVwSelector)
        Me.pnlSelect.Size = New System.Drawing.Size(320, 208)
        Me.cmdLoadStyle.ActiveForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoadStyle.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdLoadStyle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdLoadStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdLoadStyle.Image = CType(resources.GetObject("cmdLoadStyle.Image"), System.Drawing.Image)
        Me.cmdLoadStyle.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdLoadStyle.Location = New System.Drawing.Point(240, 88)
        Me.cmdLoadStyle.Size = New System.Drawing.Size(72, 32)
        Me.cmdLoadStyle.Text = "Standard"
        Me.cmdSaveChanges.ActiveForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveChanges.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdSaveChanges.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdSaveChanges.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSaveChanges.Image = CType(resources.GetObject("cmdSaveChanges.Image"), System.Drawing.Image)
        Me.cmdSaveChanges.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSaveChanges.Location = New System.Drawing.Point(240, 8)
        Me.cmdSaveChanges.Size = New System.Drawing.Size(72, 32)
        Me.cmdSaveChanges.Text = "Übernehmen"
        Me.cmdCancel.ActiveForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdCancel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancel.Image = CType(resources.GetObject("cmdCancel.Image"), System.Drawing.Image)
        Me.cmdCancel.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdCancel.Location = New System.Drawing.Point(232, 48)
        Me.cmdCancel.Size = New System.Drawing.Size(80, 32)
        Me.cmdCancel.Text = "Abbrechen"
        Me.pnlColorSelect.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlColorSelect.Controls.Add(Me.cmdRew)
        Me.pnlColorSelect.Controls.Add(Me.pnl24)
        Me.pnlColorSelect.Controls.Add(Me.pnl23)
        Me.pnlColorSelect.Controls.Add(Me.pnl22)
        Me.pnlColorSelect.Controls.Add(Me.pnl20)
        Me.pnlColorSelect.Controls.Add(Me.pnl19)
        Me.pnlColorSelect.Controls.Add(Me.pnl21)
        Me.pnlColorSelect.Controls.Add(Me.pnl18)
        Me.pnlColorSelect.Controls.Add(Me.pnl17)
        Me.pnlColorSelect.Controls.Add(Me.pnl16)
        Me.pnlColorSelect.Controls.Add(Me.pnl14)
        Me.pnlColorSelect.Controls.Add(Me.pnl13)
        Me.pnlColorSelect.Controls.Add(Me.pnl15)
        Me.pnlColorSelect.Controls.Add(Me.pnl12)
        Me.pnlColorSelect.Controls.Add(Me.pnl11)
        Me.pnlColorSelect.Controls.Add(Me.pnl10)
        Me.pnlColorSelect.Controls.Add(Me.pnl8)
        Me.pnlColorSelect.Controls.Add(Me.pnl7)
        Me.pnlColorSelect.Controls.Add(Me.pnl9)
        Me.pnlColorSelect.Controls.Add(Me.pnl6)
        Me.pnlColorSelect.Controls.Add(Me.pnl5)
        Me.pnlColorSelect.Controls.Add(Me.pnl4)
        Me.pnlColorSelect.Controls.Add(Me.pnl2)
        Me.pnlColorSelect.Controls.Add(Me.pnl1)
        Me.pnlColorSelect.Controls.Add(Me.pnl3)
        Me.pnlColorSelect.Controls.Add(Me.cmdFF)
        Me.pnlColorSelect.Controls.Add(Me.cmdBack)
        Me.pnlColorSelect.Location = New System.Drawing.Point(8, 8)
        Me.pnlColorSelect.Size = New System.Drawing.Size(224, 112)
        Me.pnlColorSelect.Visible = False
        Me.cmdRew.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdRew.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdRew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdRew.Image = CType(resources.GetObject("cmdRew.Image"), System.Drawing.Image)
        Me.cmdRew.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdRew.Location = New System.Drawing.Point(128, 88)
        Me.cmdRew.Size = New System.Drawing.Size(24, 24)
        Me.pnl24.Location = New System.Drawing.Point(184, 66)
        Me.pnl24.Size = New System.Drawing.Size(32, 16)
        Me.pnl23.Location = New System.Drawing.Point(148, 66)
        Me.pnl23.Size = New System.Drawing.Size(32, 16)
        Me.pnl22.Location = New System.Drawing.Point(112, 66)
        Me.pnl22.Size = New System.Drawing.Size(32, 16)
        Me.pnl20.Location = New System.Drawing.Point(40, 66)
        Me.pnl20.Size = New System.Drawing.Size(32, 16)
        Me.pnl19.Location = New System.Drawing.Point(4, 66)
        Me.pnl19.Size = New System.Drawing.Size(32, 16)
        Me.pnl21.Location = New System.Drawing.Point(76, 66)
        Me.pnl21.Size = New System.Drawing.Size(32, 16)
        Me.pnl18.Location = New System.Drawing.Point(184, 45)
        Me.pnl18.Size = New System.Drawing.Size(32, 16)
        Me.pnl17.Location = New System.Drawing.Point(148, 45)
        Me.pnl17.Size = New System.Drawing.Size(32, 16)
        Me.pnl16.Location = New System.Drawing.Point(112, 45)
        Me.pnl16.Size = New System.Drawing.Size(32, 16)
        Me.pnl14.Location = New System.Drawing.Point(40, 45)
        Me.pnl14.Size = New System.Drawing.Size(32, 16)
        Me.pnl13.Location = New System.Drawing.Point(4, 45)
        Me.pnl13.Size = New System.Drawing.Size(32, 16)
        Me.pnl15.Location = New System.Drawing.Point(76, 45)
        Me.pnl15.Size = New System.Drawing.Size(32, 16)
        Me.pnl12.Location = New System.Drawing.Point(184, 24)
        Me.pnl12.Size = New System.Drawing.Size(32, 16)
        Me.pnl11.Location = New System.Drawing.Point(148, 24)
        Me.pnl11.Size = New System.Drawing.Size(32, 16)
        Me.pnl10.Location = New System.Drawing.Point(112, 24)
        Me.pnl10.Size = New System.Drawing.Size(32, 16)
        Me.pnl8.Location = New System.Drawing.Point(40, 24)
        Me.pnl8.Size = New System.Drawing.Size(32, 16)
        Me.pnl7.Location = New System.Drawing.Point(4, 24)
        Me.pnl7.Size = New System.Drawing.Size(32, 16)
        Me.pnl9.Location = New System.Drawing.Point(76, 24)
        Me.pnl9.Size = New System.Drawing.Size(32, 16)
        Me.pnl6.Location = New System.Drawing.Point(184, 4)
        Me.pnl6.Size = New System.Drawing.Size(32, 16)
        Me.pnl5.Location = New System.Drawing.Point(148, 4)
        Me.pnl5.Size = New System.Drawing.Size(32, 16)
        Me.pnl4.Location = New System.Drawing.Point(112, 4)
        Me.pnl4.Size = New System.Drawing.Size(32, 16)
        Me.pnl2.Location = New System.Drawing.Point(40, 4)
        Me.pnl2.Size = New System.Drawing.Size(32, 16)
        Me.pnl1.Location = New System.Drawing.Point(4, 4)
        Me.pnl1.Size = New System.Drawing.Size(32, 16)
        Me.pnl3.Location = New System.Drawing.Point(76, 4)
        Me.pnl3.Size = New System.Drawing.Size(32, 16)
        Me.cmdFF.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdFF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdFF.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdFF.Image = CType(resources.GetObject("cmdFF.Image"), System.Drawing.Image)
        Me.cmdFF.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdFF.Location = New System.Drawing.Point(200, 88)
        Me.cmdFF.Size = New System.Drawing.Size(24, 24)
        Me.cmdBack.BackColor = System.Drawing.Color.Cornsilk
        Me.cmdBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.cmdBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdBack.Image = CType(resources.GetObject("cmdBack.Image"), System.Drawing.Image)
        Me.cmdBack.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBack.Location = New System.Drawing.Point(152, 88)
        Me.cmdBack.Size = New System.Drawing.Size(48, 24)
        Me.cmdBack.Text = "Auswahl"
        Me.pnlColor1.BackColor = System.Drawing.Color.DarkOrange
        Me.pnlColor1.Controls.Add(Me.pnlColor5)
        Me.pnlColor1.Controls.Add(Me.cmdColor6)
        Me.pnlColor1.Controls.Add(Me.advLstColor)
        Me.pnlColor1.Location = New System.Drawing.Point(8, 122)
        Me.pnlColor1.Size = New System.Drawing.Size(304, 78)
        Me.pnlColor5.BackColor = System.Drawing.Color.LightSalmon
        Me.pnlColor5.Controls.Add(Me.lblColor5)
        Me.pnlColor5.Location = New System.Drawing.Point(184, 0)
        Me.pnlColor5.Size = New System.Drawing.Size(112, 32)
        Me.lblColor5.Location = New System.Drawing.Point(8, 6)
        Me.lblColor5.Size = New System.Drawing.Size(152, 20)
        Me.lblColor5.Text = "Menü"
        Me.cmdColor6.BackColor = System.Drawing.Color.Linen
        Me.cmdColor6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cmdColor6.ImageAlign = OpenNETCF.Drawing.ContentAlignment.MiddleCenter
        Me.cmdColor6.Location = New System.Drawing.Point(208, 37)
        Me.cmdColor6.Size = New System.Drawing.Size(75, 23)
        Me.cmdColor6.Text = "ButtonEx1"
        Me.advLstColor.DataRows.Add(New Resco.Controls.Row(0, 0, New String() {""}))
        Me.advLstColor.Location = New System.Drawing.Point(3, 0)
        Me.advLstColor.SelectionMode = Resco.Controls.SelectionMode.MultiSelectExtended
        Me.advLstColor.Size = New System.Drawing.Size(181, 78)
        TextCell1.AutoHeight = False
        TextCell1.Bounds = New System.Drawing.Rectangle(0, 0, -1, 16)
        TextCell1.CellSource.ConstantData = "Tabellenüberschrift"
        TextCell1.Name = "txtHeader"
        TextCell2.AutoHeight = False
        TextCell2.Bounds = New System.Drawing.Rectangle(0, 16, -1, 16)
        TextCell2.CellSource.ConstantData = "nicht ausgewählte Zeile"
        TextCell2.Name = "txtUnselected1"
        TextCell3.AutoHeight = False
        TextCell3.Bounds = New System.Drawing.Rectangle(0, 32, -1, 32)
        TextCell3.CellSource.ConstantData = "       ausgewählte Zeile"
        TextCell3.Name = "txtSelected"
        RowTemplate1.CellTemplates.Add(TextCell1)
        RowTemplate1.CellTemplates.Add(TextCell2)
        RowTemplate1.CellTemplates.Add(TextCell3)
        RowTemplate1.Height = 64
        Me.advLstColor.Templates.Add(RowTemplate1)
        Me.ladvStyleSelect.Location = New System.Drawing.Point(168, 13)
        Me.ladvStyleSelect.SelectionMode = Resco.Controls.SelectionMode.MultiSelectExtended
        Me.ladvStyleSelect.Size = New System.Drawing.Size(132, 75)
        ImageCell3.AutoHeight = False
        ImageCell3.AutoTransparent = True
        ImageCell3.Bounds = New System.Drawing.Rectangle(0, 0, 24, 24)
        ImageCell3.CellSource.ConstantData = "0"
        ImageCell3.ImageIndex = 0
        ImageCell3.ImageList = Me.iLstStyle
        TextCell6.Alignment = Resco.Controls.Alignment.MiddleCenter
        TextCell6.AutoHeight = False
        TextCell6.BackColor = System.Drawing.Color.MistyRose
        TextCell6.Bounds = New System.Drawing.Rectangle(25, 0, -1, 24)
        TextCell6.CellSource.ColumnName = "ColorSchemeName"
        TextCell6.TextFont = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        RowTemplate4.CellTemplates.Add(ImageCell3)
        RowTemplate4.CellTemplates.Add(TextCell6)
        RowTemplate4.Height = 24
        Me.ladvStyleSelect.Templates.Add(RowTemplate4)
        Me.ladvStyleSelect.Visible = False
        Me.BackColor = System.Drawing.Color.AntiqueWhite
        Me.ClientSize = New System.Drawing.Size(530, 351)
        Me.Controls.Add(Me.ladvStyleSelect)
        Me.Controls.Add(Me.pnlSelect)
        Me.MinimizeBox = False
    End Sub

End Class
