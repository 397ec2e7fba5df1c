<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbAllDrinks = New System.Windows.Forms.RadioButton()
        Me.rbCocktails = New System.Windows.Forms.RadioButton()
        Me.rbShots = New System.Windows.Forms.RadioButton()
        Me.rbFrozen = New System.Windows.Forms.RadioButton()
        Me.rbHot = New System.Windows.Forms.RadioButton()
        Me.rbVirgin = New System.Windows.Forms.RadioButton()
        Me.rbPunch = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbMissLiq0 = New System.Windows.Forms.RadioButton()
        Me.rbMissLiq1 = New System.Windows.Forms.RadioButton()
        Me.rbMissLiq2 = New System.Windows.Forms.RadioButton()
        Me.rbIgnoreStock = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbLiquorName = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDrinkName = New System.Windows.Forms.TextBox()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.lbDrinkName = New System.Windows.Forms.ListBox()
        Me.lblFound = New System.Windows.Forms.Label()
        Me.txtRecipe = New System.Windows.Forms.TextBox()
        Me.txtFDType = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMissing = New System.Windows.Forms.TextBox()
        Me.btnAddFav = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lbxHardAlcohol = New System.Windows.Forms.CheckedListBox()
        Me.btnAllLiquor = New System.Windows.Forms.Button()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.lbxLiqueurs = New System.Windows.Forms.CheckedListBox()
        Me.btnAllLiqueur = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.lbxMixers = New System.Windows.Forms.CheckedListBox()
        Me.btnAllMixer = New System.Windows.Forms.Button()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.lbxWines = New System.Windows.Forms.CheckedListBox()
        Me.btnAllWines = New System.Windows.Forms.Button()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.lbxMisc = New System.Windows.Forms.CheckedListBox()
        Me.btnAllMisc = New System.Windows.Forms.Button()
        Me.btnSaveStock = New System.Windows.Forms.Button()
        Me.btnStockReset = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lbxFavDrinks = New System.Windows.Forms.ListBox()
        Me.btnFavRemove = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtFavRecipe = New System.Windows.Forms.TextBox()
        Me.txtFavType = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFavMissing = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbxMyList = New System.Windows.Forms.ListBox()
        Me.btnFavNew = New System.Windows.Forms.Button()
        Me.btnMyEdit = New System.Windows.Forms.Button()
        Me.btnMyDelete = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMyDrinkName = New System.Windows.Forms.TextBox()
        Me.gbMyType = New System.Windows.Forms.GroupBox()
        Me.rbMyCocktail = New System.Windows.Forms.RadioButton()
        Me.rbMyShot = New System.Windows.Forms.RadioButton()
        Me.rbMyHot = New System.Windows.Forms.RadioButton()
        Me.rbMyFrozen = New System.Windows.Forms.RadioButton()
        Me.rbMyVirgin = New System.Windows.Forms.RadioButton()
        Me.rbMyPunch = New System.Windows.Forms.RadioButton()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cbxMyIngredient = New System.Windows.Forms.ComboBox()
        Me.txtMyAmount = New System.Windows.Forms.TextBox()
        Me.btnMyAdd = New System.Windows.Forms.Button()
        Me.btnMyRemove = New System.Windows.Forms.Button()
        Me.lbxMyIngredientList = New System.Windows.Forms.ListBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtMyInstructions = New System.Windows.Forms.TextBox()
        Me.cbAddToFavorites = New System.Windows.Forms.CheckBox()
        Me.btnMySave = New System.Windows.Forms.Button()
        Me.btnMyClear = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnVisitDurbins = New System.Windows.Forms.Button()
        Me.btnQuit = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.gbMyType.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(744, 500)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.cbLiquorName)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtDrinkName)
        Me.TabPage2.Controls.Add(Me.btnSearch)
        Me.TabPage2.Controls.Add(Me.btnReset)
        Me.TabPage2.Controls.Add(Me.lbDrinkName)
        Me.TabPage2.Controls.Add(Me.lblFound)
        Me.TabPage2.Controls.Add(Me.txtRecipe)
        Me.TabPage2.Controls.Add(Me.txtFDType)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.txtMissing)
        Me.TabPage2.Controls.Add(Me.btnAddFav)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(736, 474)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "Search"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TabControl2)
        Me.TabPage1.Controls.Add(Me.btnSaveStock)
        Me.TabPage1.Controls.Add(Me.btnStockReset)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(736, 474)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Stock On Hand"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.Label6)
        Me.TabPage11.Controls.Add(Me.lbxFavDrinks)
        Me.TabPage11.Controls.Add(Me.btnFavRemove)
        Me.TabPage11.Controls.Add(Me.Label7)
        Me.TabPage11.Controls.Add(Me.txtFavRecipe)
        Me.TabPage11.Controls.Add(Me.txtFavType)
        Me.TabPage11.Controls.Add(Me.Label8)
        Me.TabPage11.Controls.Add(Me.txtFavMissing)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(736, 474)
        Me.TabPage11.TabIndex = 2
        Me.TabPage11.Text = "Favorites"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.Label9)
        Me.TabPage12.Controls.Add(Me.lbxMyList)
        Me.TabPage12.Controls.Add(Me.btnFavNew)
        Me.TabPage12.Controls.Add(Me.btnMyEdit)
        Me.TabPage12.Controls.Add(Me.btnMyDelete)
        Me.TabPage12.Controls.Add(Me.Label10)
        Me.TabPage12.Controls.Add(Me.txtMyDrinkName)
        Me.TabPage12.Controls.Add(Me.gbMyType)
        Me.TabPage12.Controls.Add(Me.Label27)
        Me.TabPage12.Controls.Add(Me.cbxMyIngredient)
        Me.TabPage12.Controls.Add(Me.txtMyAmount)
        Me.TabPage12.Controls.Add(Me.btnMyAdd)
        Me.TabPage12.Controls.Add(Me.btnMyRemove)
        Me.TabPage12.Controls.Add(Me.lbxMyIngredientList)
        Me.TabPage12.Controls.Add(Me.Label28)
        Me.TabPage12.Controls.Add(Me.txtMyInstructions)
        Me.TabPage12.Controls.Add(Me.cbAddToFavorites)
        Me.TabPage12.Controls.Add(Me.btnMySave)
        Me.TabPage12.Controls.Add(Me.btnMyClear)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(736, 474)
        Me.TabPage12.TabIndex = 3
        Me.TabPage12.Text = "My Drinks"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.btnVisitDurbins)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(736, 474)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Instructions"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbAllDrinks)
        Me.GroupBox1.Controls.Add(Me.rbCocktails)
        Me.GroupBox1.Controls.Add(Me.rbShots)
        Me.GroupBox1.Controls.Add(Me.rbFrozen)
        Me.GroupBox1.Controls.Add(Me.rbHot)
        Me.GroupBox1.Controls.Add(Me.rbVirgin)
        Me.GroupBox1.Controls.Add(Me.rbPunch)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 196)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "Drink Type"
        '
        'rbAllDrinks
        '
        Me.rbAllDrinks.Checked = True
        Me.rbAllDrinks.Location = New System.Drawing.Point(12, 20)
        Me.rbAllDrinks.Name = "rbAllDrinks"
        Me.rbAllDrinks.Size = New System.Drawing.Size(130, 22)
        Me.rbAllDrinks.TabIndex = 0
        Me.rbAllDrinks.Text = "All Drinks"
        '
        'rbCocktails
        '
        Me.rbCocktails.Location = New System.Drawing.Point(12, 44)
        Me.rbCocktails.Name = "rbCocktails"
        Me.rbCocktails.Size = New System.Drawing.Size(130, 22)
        Me.rbCocktails.TabIndex = 1
        Me.rbCocktails.Text = "Cocktails"
        '
        'rbShots
        '
        Me.rbShots.Location = New System.Drawing.Point(12, 68)
        Me.rbShots.Name = "rbShots"
        Me.rbShots.Size = New System.Drawing.Size(130, 22)
        Me.rbShots.TabIndex = 2
        Me.rbShots.Text = "Shots"
        '
        'rbFrozen
        '
        Me.rbFrozen.Location = New System.Drawing.Point(12, 92)
        Me.rbFrozen.Name = "rbFrozen"
        Me.rbFrozen.Size = New System.Drawing.Size(130, 22)
        Me.rbFrozen.TabIndex = 3
        Me.rbFrozen.Text = "Frozen"
        '
        'rbHot
        '
        Me.rbHot.Location = New System.Drawing.Point(12, 116)
        Me.rbHot.Name = "rbHot"
        Me.rbHot.Size = New System.Drawing.Size(130, 22)
        Me.rbHot.TabIndex = 4
        Me.rbHot.Text = "Hot"
        '
        'rbVirgin
        '
        Me.rbVirgin.Location = New System.Drawing.Point(12, 140)
        Me.rbVirgin.Name = "rbVirgin"
        Me.rbVirgin.Size = New System.Drawing.Size(130, 22)
        Me.rbVirgin.TabIndex = 5
        Me.rbVirgin.Text = "Virgin"
        '
        'rbPunch
        '
        Me.rbPunch.Location = New System.Drawing.Point(12, 164)
        Me.rbPunch.Name = "rbPunch"
        Me.rbPunch.Size = New System.Drawing.Size(130, 22)
        Me.rbPunch.TabIndex = 6
        Me.rbPunch.Text = "Punch/Party"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbMissLiq0)
        Me.GroupBox2.Controls.Add(Me.rbMissLiq1)
        Me.GroupBox2.Controls.Add(Me.rbMissLiq2)
        Me.GroupBox2.Controls.Add(Me.rbIgnoreStock)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 210)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 124)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.Text = "Missing From Stock"
        '
        'rbMissLiq0
        '
        Me.rbMissLiq0.Checked = True
        Me.rbMissLiq0.Location = New System.Drawing.Point(12, 20)
        Me.rbMissLiq0.Name = "rbMissLiq0"
        Me.rbMissLiq0.Size = New System.Drawing.Size(130, 22)
        Me.rbMissLiq0.TabIndex = 0
        Me.rbMissLiq0.Text = "None missing"
        '
        'rbMissLiq1
        '
        Me.rbMissLiq1.Location = New System.Drawing.Point(12, 44)
        Me.rbMissLiq1.Name = "rbMissLiq1"
        Me.rbMissLiq1.Size = New System.Drawing.Size(130, 22)
        Me.rbMissLiq1.TabIndex = 1
        Me.rbMissLiq1.Text = "1 missing"
        '
        'rbMissLiq2
        '
        Me.rbMissLiq2.Location = New System.Drawing.Point(12, 68)
        Me.rbMissLiq2.Name = "rbMissLiq2"
        Me.rbMissLiq2.Size = New System.Drawing.Size(130, 22)
        Me.rbMissLiq2.TabIndex = 2
        Me.rbMissLiq2.Text = "2 missing"
        '
        'rbIgnoreStock
        '
        Me.rbIgnoreStock.Location = New System.Drawing.Point(12, 92)
        Me.rbIgnoreStock.Name = "rbIgnoreStock"
        Me.rbIgnoreStock.Size = New System.Drawing.Size(130, 22)
        Me.rbIgnoreStock.TabIndex = 3
        Me.rbIgnoreStock.Text = "Ignore stock"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Liquor:"
        '
        'cbLiquorName
        '
        Me.cbLiquorName.Location = New System.Drawing.Point(8, 360)
        Me.cbLiquorName.Name = "cbLiquorName"
        Me.cbLiquorName.Size = New System.Drawing.Size(150, 21)
        Me.cbLiquorName.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 388)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Drink Name:"
        '
        'txtDrinkName
        '
        Me.txtDrinkName.Location = New System.Drawing.Point(8, 406)
        Me.txtDrinkName.Name = "txtDrinkName"
        Me.txtDrinkName.Size = New System.Drawing.Size(150, 20)
        Me.txtDrinkName.TabIndex = 5
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(8, 436)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 26)
        Me.btnSearch.TabIndex = 6
        Me.btnSearch.Text = "Search"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(88, 436)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(70, 26)
        Me.btnReset.TabIndex = 7
        Me.btnReset.Text = "Reset"
        '
        'lbDrinkName
        '
        Me.lbDrinkName.Location = New System.Drawing.Point(168, 8)
        Me.lbDrinkName.Name = "lbDrinkName"
        Me.lbDrinkName.Size = New System.Drawing.Size(200, 420)
        Me.lbDrinkName.TabIndex = 8
        '
        'lblFound
        '
        Me.lblFound.Location = New System.Drawing.Point(168, 440)
        Me.lblFound.Name = "lblFound"
        Me.lblFound.Size = New System.Drawing.Size(200, 20)
        Me.lblFound.TabIndex = 9
        '
        'txtRecipe
        '
        Me.txtRecipe.Multiline = True
        Me.txtRecipe.ReadOnly = True
        Me.txtRecipe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRecipe.Location = New System.Drawing.Point(378, 8)
        Me.txtRecipe.Name = "txtRecipe"
        Me.txtRecipe.Size = New System.Drawing.Size(350, 260)
        Me.txtRecipe.TabIndex = 10
        '
        'txtFDType
        '
        Me.txtFDType.ReadOnly = True
        Me.txtFDType.Location = New System.Drawing.Point(378, 274)
        Me.txtFDType.Name = "txtFDType"
        Me.txtFDType.Size = New System.Drawing.Size(350, 20)
        Me.txtFDType.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(378, 302)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(350, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Missing from stock:"
        '
        'txtMissing
        '
        Me.txtMissing.Multiline = True
        Me.txtMissing.ReadOnly = True
        Me.txtMissing.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMissing.Location = New System.Drawing.Point(378, 320)
        Me.txtMissing.Name = "txtMissing"
        Me.txtMissing.Size = New System.Drawing.Size(350, 100)
        Me.txtMissing.TabIndex = 13
        '
        'btnAddFav
        '
        Me.btnAddFav.Location = New System.Drawing.Point(378, 436)
        Me.btnAddFav.Name = "btnAddFav"
        Me.btnAddFav.Size = New System.Drawing.Size(150, 26)
        Me.btnAddFav.TabIndex = 14
        Me.btnAddFav.Text = "Add to Favorites"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Location = New System.Drawing.Point(8, 8)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.Size = New System.Drawing.Size(720, 420)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.lbxHardAlcohol)
        Me.TabPage4.Controls.Add(Me.btnAllLiquor)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(712, 394)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "Hard Alcohol"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lbxHardAlcohol
        '
        Me.lbxHardAlcohol.CheckOnClick = True
        Me.lbxHardAlcohol.Location = New System.Drawing.Point(8, 8)
        Me.lbxHardAlcohol.Name = "lbxHardAlcohol"
        Me.lbxHardAlcohol.Size = New System.Drawing.Size(560, 372)
        Me.lbxHardAlcohol.TabIndex = 0
        '
        'btnAllLiquor
        '
        Me.btnAllLiquor.Location = New System.Drawing.Point(580, 8)
        Me.btnAllLiquor.Name = "btnAllLiquor"
        Me.btnAllLiquor.Size = New System.Drawing.Size(120, 26)
        Me.btnAllLiquor.TabIndex = 1
        Me.btnAllLiquor.Text = "Select All"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.lbxLiqueurs)
        Me.TabPage6.Controls.Add(Me.btnAllLiqueur)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(712, 394)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "Liqueurs"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'lbxLiqueurs
        '
        Me.lbxLiqueurs.CheckOnClick = True
        Me.lbxLiqueurs.Location = New System.Drawing.Point(8, 8)
        Me.lbxLiqueurs.Name = "lbxLiqueurs"
        Me.lbxLiqueurs.Size = New System.Drawing.Size(560, 372)
        Me.lbxLiqueurs.TabIndex = 0
        '
        'btnAllLiqueur
        '
        Me.btnAllLiqueur.Location = New System.Drawing.Point(580, 8)
        Me.btnAllLiqueur.Name = "btnAllLiqueur"
        Me.btnAllLiqueur.Size = New System.Drawing.Size(120, 26)
        Me.btnAllLiqueur.TabIndex = 1
        Me.btnAllLiqueur.Text = "Select All"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.lbxMixers)
        Me.TabPage7.Controls.Add(Me.btnAllMixer)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(712, 394)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Mixers"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'lbxMixers
        '
        Me.lbxMixers.CheckOnClick = True
        Me.lbxMixers.Location = New System.Drawing.Point(8, 8)
        Me.lbxMixers.Name = "lbxMixers"
        Me.lbxMixers.Size = New System.Drawing.Size(560, 372)
        Me.lbxMixers.TabIndex = 0
        '
        'btnAllMixer
        '
        Me.btnAllMixer.Location = New System.Drawing.Point(580, 8)
        Me.btnAllMixer.Name = "btnAllMixer"
        Me.btnAllMixer.Size = New System.Drawing.Size(120, 26)
        Me.btnAllMixer.TabIndex = 1
        Me.btnAllMixer.Text = "Select All"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.lbxWines)
        Me.TabPage8.Controls.Add(Me.btnAllWines)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(712, 394)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Wines"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'lbxWines
        '
        Me.lbxWines.CheckOnClick = True
        Me.lbxWines.Location = New System.Drawing.Point(8, 8)
        Me.lbxWines.Name = "lbxWines"
        Me.lbxWines.Size = New System.Drawing.Size(560, 372)
        Me.lbxWines.TabIndex = 0
        '
        'btnAllWines
        '
        Me.btnAllWines.Location = New System.Drawing.Point(580, 8)
        Me.btnAllWines.Name = "btnAllWines"
        Me.btnAllWines.Size = New System.Drawing.Size(120, 26)
        Me.btnAllWines.TabIndex = 1
        Me.btnAllWines.Text = "Select All"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.lbxMisc)
        Me.TabPage9.Controls.Add(Me.btnAllMisc)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(712, 394)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Miscellaneous"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'lbxMisc
        '
        Me.lbxMisc.CheckOnClick = True
        Me.lbxMisc.Location = New System.Drawing.Point(8, 8)
        Me.lbxMisc.Name = "lbxMisc"
        Me.lbxMisc.Size = New System.Drawing.Size(560, 372)
        Me.lbxMisc.TabIndex = 0
        '
        'btnAllMisc
        '
        Me.btnAllMisc.Location = New System.Drawing.Point(580, 8)
        Me.btnAllMisc.Name = "btnAllMisc"
        Me.btnAllMisc.Size = New System.Drawing.Size(120, 26)
        Me.btnAllMisc.TabIndex = 1
        Me.btnAllMisc.Text = "Select All"
        '
        'btnSaveStock
        '
        Me.btnSaveStock.Location = New System.Drawing.Point(8, 436)
        Me.btnSaveStock.Name = "btnSaveStock"
        Me.btnSaveStock.Size = New System.Drawing.Size(120, 26)
        Me.btnSaveStock.TabIndex = 1
        Me.btnSaveStock.Text = "Save Stock"
        '
        'btnStockReset
        '
        Me.btnStockReset.Location = New System.Drawing.Point(136, 436)
        Me.btnStockReset.Name = "btnStockReset"
        Me.btnStockReset.Size = New System.Drawing.Size(160, 26)
        Me.btnStockReset.TabIndex = 2
        Me.btnStockReset.Text = "Restore Last Save"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(220, 16)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Favorites:"
        '
        'lbxFavDrinks
        '
        Me.lbxFavDrinks.Location = New System.Drawing.Point(8, 26)
        Me.lbxFavDrinks.Name = "lbxFavDrinks"
        Me.lbxFavDrinks.Size = New System.Drawing.Size(220, 400)
        Me.lbxFavDrinks.TabIndex = 1
        '
        'btnFavRemove
        '
        Me.btnFavRemove.Location = New System.Drawing.Point(8, 436)
        Me.btnFavRemove.Name = "btnFavRemove"
        Me.btnFavRemove.Size = New System.Drawing.Size(220, 26)
        Me.btnFavRemove.TabIndex = 2
        Me.btnFavRemove.Text = "Remove Favorite"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(240, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(488, 16)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Recipe:"
        '
        'txtFavRecipe
        '
        Me.txtFavRecipe.Multiline = True
        Me.txtFavRecipe.ReadOnly = True
        Me.txtFavRecipe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFavRecipe.Location = New System.Drawing.Point(240, 26)
        Me.txtFavRecipe.Name = "txtFavRecipe"
        Me.txtFavRecipe.Size = New System.Drawing.Size(488, 250)
        Me.txtFavRecipe.TabIndex = 4
        '
        'txtFavType
        '
        Me.txtFavType.ReadOnly = True
        Me.txtFavType.Location = New System.Drawing.Point(240, 282)
        Me.txtFavType.Name = "txtFavType"
        Me.txtFavType.Size = New System.Drawing.Size(488, 20)
        Me.txtFavType.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(240, 310)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(488, 16)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Missing from stock:"
        '
        'txtFavMissing
        '
        Me.txtFavMissing.Multiline = True
        Me.txtFavMissing.ReadOnly = True
        Me.txtFavMissing.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFavMissing.Location = New System.Drawing.Point(240, 328)
        Me.txtFavMissing.Name = "txtFavMissing"
        Me.txtFavMissing.Size = New System.Drawing.Size(488, 100)
        Me.txtFavMissing.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(200, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "My Drinks:"
        '
        'lbxMyList
        '
        Me.lbxMyList.Location = New System.Drawing.Point(8, 26)
        Me.lbxMyList.Name = "lbxMyList"
        Me.lbxMyList.Size = New System.Drawing.Size(200, 400)
        Me.lbxMyList.TabIndex = 1
        '
        'btnFavNew
        '
        Me.btnFavNew.Location = New System.Drawing.Point(8, 436)
        Me.btnFavNew.Name = "btnFavNew"
        Me.btnFavNew.Size = New System.Drawing.Size(62, 26)
        Me.btnFavNew.TabIndex = 2
        Me.btnFavNew.Text = "New"
        '
        'btnMyEdit
        '
        Me.btnMyEdit.Location = New System.Drawing.Point(76, 436)
        Me.btnMyEdit.Name = "btnMyEdit"
        Me.btnMyEdit.Size = New System.Drawing.Size(62, 26)
        Me.btnMyEdit.TabIndex = 3
        Me.btnMyEdit.Text = "Edit"
        '
        'btnMyDelete
        '
        Me.btnMyDelete.Location = New System.Drawing.Point(144, 436)
        Me.btnMyDelete.Name = "btnMyDelete"
        Me.btnMyDelete.Size = New System.Drawing.Size(64, 26)
        Me.btnMyDelete.TabIndex = 4
        Me.btnMyDelete.Text = "Delete"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(220, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(250, 16)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Drink Name:"
        '
        'txtMyDrinkName
        '
        Me.txtMyDrinkName.Location = New System.Drawing.Point(220, 26)
        Me.txtMyDrinkName.Name = "txtMyDrinkName"
        Me.txtMyDrinkName.Size = New System.Drawing.Size(250, 20)
        Me.txtMyDrinkName.TabIndex = 6
        '
        'gbMyType
        '
        Me.gbMyType.Controls.Add(Me.rbMyCocktail)
        Me.gbMyType.Controls.Add(Me.rbMyShot)
        Me.gbMyType.Controls.Add(Me.rbMyHot)
        Me.gbMyType.Controls.Add(Me.rbMyFrozen)
        Me.gbMyType.Controls.Add(Me.rbMyVirgin)
        Me.gbMyType.Controls.Add(Me.rbMyPunch)
        Me.gbMyType.Location = New System.Drawing.Point(480, 8)
        Me.gbMyType.Name = "gbMyType"
        Me.gbMyType.Size = New System.Drawing.Size(248, 100)
        Me.gbMyType.TabIndex = 7
        Me.gbMyType.Text = "Type"
        '
        'rbMyCocktail
        '
        Me.rbMyCocktail.Location = New System.Drawing.Point(10, 20)
        Me.rbMyCocktail.Name = "rbMyCocktail"
        Me.rbMyCocktail.Size = New System.Drawing.Size(110, 22)
        Me.rbMyCocktail.TabIndex = 0
        Me.rbMyCocktail.Text = "Cocktail"
        '
        'rbMyShot
        '
        Me.rbMyShot.Location = New System.Drawing.Point(10, 44)
        Me.rbMyShot.Name = "rbMyShot"
        Me.rbMyShot.Size = New System.Drawing.Size(110, 22)
        Me.rbMyShot.TabIndex = 1
        Me.rbMyShot.Text = "Shot"
        '
        'rbMyHot
        '
        Me.rbMyHot.Location = New System.Drawing.Point(10, 68)
        Me.rbMyHot.Name = "rbMyHot"
        Me.rbMyHot.Size = New System.Drawing.Size(110, 22)
        Me.rbMyHot.TabIndex = 2
        Me.rbMyHot.Text = "Hot"
        '
        'rbMyFrozen
        '
        Me.rbMyFrozen.Location = New System.Drawing.Point(124, 20)
        Me.rbMyFrozen.Name = "rbMyFrozen"
        Me.rbMyFrozen.Size = New System.Drawing.Size(110, 22)
        Me.rbMyFrozen.TabIndex = 3
        Me.rbMyFrozen.Text = "Frozen"
        '
        'rbMyVirgin
        '
        Me.rbMyVirgin.Location = New System.Drawing.Point(124, 44)
        Me.rbMyVirgin.Name = "rbMyVirgin"
        Me.rbMyVirgin.Size = New System.Drawing.Size(110, 22)
        Me.rbMyVirgin.TabIndex = 4
        Me.rbMyVirgin.Text = "Virgin"
        '
        'rbMyPunch
        '
        Me.rbMyPunch.Location = New System.Drawing.Point(124, 68)
        Me.rbMyPunch.Name = "rbMyPunch"
        Me.rbMyPunch.Size = New System.Drawing.Size(110, 22)
        Me.rbMyPunch.TabIndex = 5
        Me.rbMyPunch.Text = "Punch/Party"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(220, 56)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(250, 16)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "Ingredient and amount:"
        '
        'cbxMyIngredient
        '
        Me.cbxMyIngredient.Location = New System.Drawing.Point(220, 74)
        Me.cbxMyIngredient.Name = "cbxMyIngredient"
        Me.cbxMyIngredient.Size = New System.Drawing.Size(170, 21)
        Me.cbxMyIngredient.TabIndex = 9
        '
        'txtMyAmount
        '
        Me.txtMyAmount.Location = New System.Drawing.Point(396, 74)
        Me.txtMyAmount.Name = "txtMyAmount"
        Me.txtMyAmount.Size = New System.Drawing.Size(74, 20)
        Me.txtMyAmount.TabIndex = 10
        '
        'btnMyAdd
        '
        Me.btnMyAdd.Location = New System.Drawing.Point(220, 100)
        Me.btnMyAdd.Name = "btnMyAdd"
        Me.btnMyAdd.Size = New System.Drawing.Size(120, 26)
        Me.btnMyAdd.TabIndex = 11
        Me.btnMyAdd.Text = "Add Ingredient"
        '
        'btnMyRemove
        '
        Me.btnMyRemove.Location = New System.Drawing.Point(350, 100)
        Me.btnMyRemove.Name = "btnMyRemove"
        Me.btnMyRemove.Size = New System.Drawing.Size(120, 26)
        Me.btnMyRemove.TabIndex = 12
        Me.btnMyRemove.Text = "Remove"
        '
        'lbxMyIngredientList
        '
        Me.lbxMyIngredientList.Location = New System.Drawing.Point(220, 132)
        Me.lbxMyIngredientList.Name = "lbxMyIngredientList"
        Me.lbxMyIngredientList.Size = New System.Drawing.Size(250, 150)
        Me.lbxMyIngredientList.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(480, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(248, 16)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "Instructions:"
        '
        'txtMyInstructions
        '
        Me.txtMyInstructions.Multiline = True
        Me.txtMyInstructions.AcceptsReturn = True
        Me.txtMyInstructions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMyInstructions.Location = New System.Drawing.Point(480, 132)
        Me.txtMyInstructions.Name = "txtMyInstructions"
        Me.txtMyInstructions.Size = New System.Drawing.Size(248, 150)
        Me.txtMyInstructions.TabIndex = 15
        '
        'cbAddToFavorites
        '
        Me.cbAddToFavorites.Checked = True
        Me.cbAddToFavorites.Location = New System.Drawing.Point(220, 292)
        Me.cbAddToFavorites.Name = "cbAddToFavorites"
        Me.cbAddToFavorites.Size = New System.Drawing.Size(200, 22)
        Me.cbAddToFavorites.TabIndex = 16
        Me.cbAddToFavorites.Text = "Add to Favorites"
        '
        'btnMySave
        '
        Me.btnMySave.Location = New System.Drawing.Point(220, 322)
        Me.btnMySave.Name = "btnMySave"
        Me.btnMySave.Size = New System.Drawing.Size(120, 26)
        Me.btnMySave.TabIndex = 17
        Me.btnMySave.Text = "Save"
        '
        'btnMyClear
        '
        Me.btnMyClear.Location = New System.Drawing.Point(350, 322)
        Me.btnMyClear.Name = "btnMyClear"
        Me.btnMyClear.Size = New System.Drawing.Size(120, 26)
        Me.btnMyClear.TabIndex = 18
        Me.btnMyClear.Text = "Clear"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(16, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(700, 360)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Stock On Hand: tick the bottles you have, then Save Stock. Restore Last Save brings back the last saved ticks." & vbCrLf & vbCrLf & _
                "Search: pick a drink type and how many missing items you allow, then Search. Pick a liquor to find the drinks that use it, or type part of a drink name. Click a drink to see its recipe and what you are missing; Add to Favorites keeps it." & vbCrLf & vbCrLf & _
                "Favorites: your kept drinks. My Drinks: New, fill in the name, type, ingredients and instructions, then Save. Edit, Clear and Delete work on the drink picked in the list."
        '
        'btnVisitDurbins
        '
        Me.btnVisitDurbins.Location = New System.Drawing.Point(16, 390)
        Me.btnVisitDurbins.Name = "btnVisitDurbins"
        Me.btnVisitDurbins.Size = New System.Drawing.Size(160, 26)
        Me.btnVisitDurbins.TabIndex = 1
        Me.btnVisitDurbins.Text = "Visit Website"
        '
        'btnQuit
        '
        Me.btnQuit.Location = New System.Drawing.Point(672, 518)
        Me.btnQuit.Name = "btnQuit"
        Me.btnQuit.Size = New System.Drawing.Size(80, 28)
        Me.btnQuit.TabIndex = 1
        Me.btnQuit.Text = "Quit"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 554)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnQuit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zenvoro's Bar Guide"
        Me.gbMyType.ResumeLayout(False)
        Me.gbMyType.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbDrinkName As System.Windows.Forms.ListBox
    Friend WithEvents txtRecipe As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbShots As System.Windows.Forms.RadioButton
    Friend WithEvents rbCocktails As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllDrinks As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMissLiq2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMissLiq1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbMissLiq0 As System.Windows.Forms.RadioButton
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents rbVirgin As System.Windows.Forms.RadioButton
    Friend WithEvents rbHot As System.Windows.Forms.RadioButton
    Friend WithEvents rbFrozen As System.Windows.Forms.RadioButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssStatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMissing As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents btnStockReset As System.Windows.Forms.Button
    Friend WithEvents btnSaveStock As System.Windows.Forms.Button
    Friend WithEvents lbxHardAlcohol As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbxLiqueurs As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbxMixers As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbxWines As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbxMisc As System.Windows.Forms.CheckedListBox
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents btnAddFav As System.Windows.Forms.Button
    Friend WithEvents txtFavMissing As System.Windows.Forms.TextBox
    Friend WithEvents txtFavRecipe As System.Windows.Forms.TextBox
    Friend WithEvents lbxFavDrinks As System.Windows.Forms.ListBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFavRemove As System.Windows.Forms.Button
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnMyEdit As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbxMyList As System.Windows.Forms.ListBox
    Friend WithEvents txtMyDrinkName As System.Windows.Forms.TextBox
    Friend WithEvents gbMyType As System.Windows.Forms.GroupBox
    Friend WithEvents txtMyInstructions As System.Windows.Forms.TextBox
    Friend WithEvents txtMyAmount As System.Windows.Forms.TextBox
    Friend WithEvents cbxMyIngredient As System.Windows.Forms.ComboBox
    Friend WithEvents lbxMyIngredientList As System.Windows.Forms.ListBox
    Friend WithEvents btnMySave As System.Windows.Forms.Button
    Friend WithEvents btnAllLiquor As System.Windows.Forms.Button
    Friend WithEvents btnAllLiqueur As System.Windows.Forms.Button
    Friend WithEvents btnAllMixer As System.Windows.Forms.Button
    Friend WithEvents btnAllWines As System.Windows.Forms.Button
    Friend WithEvents btnAllMisc As System.Windows.Forms.Button
    Friend WithEvents btnFavNew As System.Windows.Forms.Button
    Friend WithEvents btnMyAdd As System.Windows.Forms.Button
    Friend WithEvents btnMyClear As System.Windows.Forms.Button
    Friend WithEvents btnMyDelete As System.Windows.Forms.Button
    Friend WithEvents btnMyRemove As System.Windows.Forms.Button
    Friend WithEvents btnVisitDurbins As System.Windows.Forms.Button
    Friend WithEvents cbLiquorName As System.Windows.Forms.ComboBox
    Friend WithEvents cbAddToFavorites As System.Windows.Forms.CheckBox
    Friend WithEvents rbIgnoreStock As System.Windows.Forms.RadioButton
    Friend WithEvents rbPunch As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyCocktail As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyShot As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyHot As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyFrozen As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyVirgin As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyPunch As System.Windows.Forms.RadioButton
    Friend WithEvents txtFDType As System.Windows.Forms.TextBox
    Friend WithEvents txtFavType As System.Windows.Forms.TextBox

End Class
