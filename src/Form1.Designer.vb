Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Map1 = New System.Windows.Forms.Panel
        Me.PanelCities = New System.Windows.Forms.Panel
        Me.BaselMeeple = New System.Windows.Forms.Panel
        Me.InnsbruckMeeple = New System.Windows.Forms.Panel
        Me.ZurichMeeple = New System.Windows.Forms.Panel
        Me.LodzMeeple = New System.Windows.Forms.Panel
        Me.SigmaringenMeeple = New System.Windows.Forms.Panel
        Me.StuttgartMeeple = New System.Windows.Forms.Panel
        Me.UlmMeeple = New System.Windows.Forms.Panel
        Me.AugsburgMeeple = New System.Windows.Forms.Panel
        Me.IngolstadtMeeple = New System.Windows.Forms.Panel
        Me.KemptenMeeple = New System.Windows.Forms.Panel
        Me.MunchenMeeple = New System.Windows.Forms.Panel
        Me.NurnbergMeeple = New System.Windows.Forms.Panel
        Me.PassauMeeple = New System.Windows.Forms.Panel
        Me.RegensburgMeeple = New System.Windows.Forms.Panel
        Me.WurzburgMeeple = New System.Windows.Forms.Panel
        Me.CarlsruheMeeple = New System.Windows.Forms.Panel
        Me.FreiburgMeeple = New System.Windows.Forms.Panel
        Me.MannheimMeeple = New System.Windows.Forms.Panel
        Me.BudweisMeeple = New System.Windows.Forms.Panel
        Me.LinzMeeple = New System.Windows.Forms.Panel
        Me.PilsenMeeple = New System.Windows.Forms.Panel
        Me.SalzburgMeeple = New System.Windows.Forms.Panel
        Me.ButtonDonePlacing = New System.Windows.Forms.Button
        Me.ButtonEndTurn = New System.Windows.Forms.Button
        Me.PanelDeck = New System.Windows.Forms.Panel
        Me.LabelCardsLeft = New System.Windows.Forms.Label
        Me.ButtonScore = New System.Windows.Forms.Button
        Me.ButtonDiscard = New System.Windows.Forms.Button
        Me.PanelBottom = New System.Windows.Forms.Panel
        Me.PanelPlayedCards = New System.Windows.Forms.Panel
        Me.PanelCardSelector1 = New System.Windows.Forms.Panel
        Me.PanelCardSelector2 = New System.Windows.Forms.Panel
        Me.PanelHandCards = New System.Windows.Forms.Panel
        Me.LabelTurnInfo = New System.Windows.Forms.Label
        Me.PanelAssistanceButtons = New System.Windows.Forms.Panel
        Me.ButtonPostmaster = New System.Windows.Forms.Button
        Me.ButtonBailiff = New System.Windows.Forms.Button
        Me.ButtonCoachman = New System.Windows.Forms.Button
        Me.ButtonWainwright = New System.Windows.Forms.Button
        Me.LabelTurnName = New System.Windows.Forms.Label
        Me.PanelPlayers = New System.Windows.Forms.Panel
        Me.PanelPlayer1 = New System.Windows.Forms.Panel
        Me.LabelName1 = New System.Windows.Forms.Label
        Me.LabelNumCards1 = New System.Windows.Forms.Label
        Me.PanelCardsPlayed1 = New System.Windows.Forms.Panel
        Me.LabelPlayerCoach1 = New System.Windows.Forms.Label
        Me.LabelPlayerHouses1 = New System.Windows.Forms.Label
        Me.LabelPlayerPoints1 = New System.Windows.Forms.Label
        Me.PanelPlayer2 = New System.Windows.Forms.Panel
        Me.LabelName2 = New System.Windows.Forms.Label
        Me.LabelNumCards2 = New System.Windows.Forms.Label
        Me.PanelCardsPlayed2 = New System.Windows.Forms.Panel
        Me.LabelPlayerCoach2 = New System.Windows.Forms.Label
        Me.LabelPlayerHouses2 = New System.Windows.Forms.Label
        Me.LabelPlayerPoints2 = New System.Windows.Forms.Label
        Me.PanelPlayer3 = New System.Windows.Forms.Panel
        Me.LabelName3 = New System.Windows.Forms.Label
        Me.LabelNumCards3 = New System.Windows.Forms.Label
        Me.PanelCardsPlayed3 = New System.Windows.Forms.Panel
        Me.LabelPlayerCoach3 = New System.Windows.Forms.Label
        Me.LabelPlayerHouses3 = New System.Windows.Forms.Label
        Me.LabelPlayerPoints3 = New System.Windows.Forms.Label
        Me.PanelPlayer4 = New System.Windows.Forms.Panel
        Me.LabelName4 = New System.Windows.Forms.Label
        Me.LabelNumCards4 = New System.Windows.Forms.Label
        Me.PanelCardsPlayed4 = New System.Windows.Forms.Panel
        Me.LabelPlayerCoach4 = New System.Windows.Forms.Label
        Me.LabelPlayerHouses4 = New System.Windows.Forms.Label
        Me.LabelPlayerPoints4 = New System.Windows.Forms.Label
        Me.PanelDisplayCards = New System.Windows.Forms.Panel
        Me.PictureBoxDraw1 = New System.Windows.Forms.PictureBox
        Me.PictureBoxDraw2 = New System.Windows.Forms.PictureBox
        Me.PictureBoxDraw3 = New System.Windows.Forms.PictureBox
        Me.PictureBoxDraw6 = New System.Windows.Forms.PictureBox
        Me.PictureBoxDraw4 = New System.Windows.Forms.PictureBox
        Me.PictureBoxDraw5 = New System.Windows.Forms.PictureBox
        Me.PanelRoute7 = New System.Windows.Forms.PictureBox
        Me.PanelBlue = New System.Windows.Forms.PictureBox
        Me.PanelEachProvince = New System.Windows.Forms.PictureBox
        Me.PanelGrey = New System.Windows.Forms.PictureBox
        Me.PanelFirstOut = New System.Windows.Forms.PictureBox
        Me.PanelRed = New System.Windows.Forms.PictureBox
        Me.PanelRoute6 = New System.Windows.Forms.PictureBox
        Me.PanelGreen = New System.Windows.Forms.PictureBox
        Me.PanelRoute5 = New System.Windows.Forms.PictureBox
        Me.PanelPurple = New System.Windows.Forms.PictureBox
        Me.Map2 = New System.Windows.Forms.Panel
        Me.ImageListChips = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageListCards = New System.Windows.Forms.ImageList(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RulesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageListCitieNames = New System.Windows.Forms.ImageList(Me.components)
        Me.LabelLog = New System.Windows.Forms.Label
        Me.TextScroller = New System.Windows.Forms.Label
        Me.PanelText = New System.Windows.Forms.Panel
        Me.PanelBottomLeft = New System.Windows.Forms.Panel
        Me.Map1.SuspendLayout()
        Me.PanelCities.SuspendLayout()
        Me.PanelDeck.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.PanelAssistanceButtons.SuspendLayout()
        Me.PanelPlayers.SuspendLayout()
        Me.PanelPlayer1.SuspendLayout()
        Me.PanelPlayer2.SuspendLayout()
        Me.PanelPlayer3.SuspendLayout()
        Me.PanelPlayer4.SuspendLayout()
        Me.PanelDisplayCards.SuspendLayout()
        CType(Me.PictureBoxDraw1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDraw2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDraw3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDraw6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDraw4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDraw5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelRoute7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelBlue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelEachProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGrey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelFirstOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelRoute6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelGreen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelRoute5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelPurple, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelText.SuspendLayout()
        Me.PanelBottomLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'Map1
        '
        Me.Map1.BackgroundImage = CType(resources.GetObject("Map1.BackgroundImage"), System.Drawing.Image)
        Me.Map1.Controls.Add(Me.PanelCities)
        Me.Map1.Controls.Add(Me.ButtonDonePlacing)
        Me.Map1.Controls.Add(Me.ButtonEndTurn)
        Me.Map1.Controls.Add(Me.PanelDeck)
        Me.Map1.Controls.Add(Me.ButtonScore)
        Me.Map1.Controls.Add(Me.ButtonDiscard)
        Me.Map1.Controls.Add(Me.PanelBottom)
        Me.Map1.Controls.Add(Me.PanelHandCards)
        Me.Map1.Controls.Add(Me.LabelTurnInfo)
        Me.Map1.Controls.Add(Me.PanelAssistanceButtons)
        Me.Map1.Controls.Add(Me.LabelTurnName)
        Me.Map1.Controls.Add(Me.PanelPlayers)
        Me.Map1.Controls.Add(Me.PanelDisplayCards)
        Me.Map1.Controls.Add(Me.PanelRoute7)
        Me.Map1.Controls.Add(Me.PanelBlue)
        Me.Map1.Controls.Add(Me.PanelEachProvince)
        Me.Map1.Controls.Add(Me.PanelGrey)
        Me.Map1.Controls.Add(Me.PanelFirstOut)
        Me.Map1.Controls.Add(Me.PanelRed)
        Me.Map1.Controls.Add(Me.PanelRoute6)
        Me.Map1.Controls.Add(Me.PanelGreen)
        Me.Map1.Controls.Add(Me.PanelRoute5)
        Me.Map1.Controls.Add(Me.PanelPurple)
        Me.Map1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Map1.Location = New System.Drawing.Point(0, 24)
        Me.Map1.Name = "Map1"
        Me.Map1.Size = New System.Drawing.Size(926, 698)
        Me.Map1.TabIndex = 0
        '
        'PanelCities
        '
        Me.PanelCities.BackColor = System.Drawing.Color.Transparent
        Me.PanelCities.Controls.Add(Me.BaselMeeple)
        Me.PanelCities.Controls.Add(Me.InnsbruckMeeple)
        Me.PanelCities.Controls.Add(Me.ZurichMeeple)
        Me.PanelCities.Controls.Add(Me.LodzMeeple)
        Me.PanelCities.Controls.Add(Me.SigmaringenMeeple)
        Me.PanelCities.Controls.Add(Me.StuttgartMeeple)
        Me.PanelCities.Controls.Add(Me.UlmMeeple)
        Me.PanelCities.Controls.Add(Me.AugsburgMeeple)
        Me.PanelCities.Controls.Add(Me.IngolstadtMeeple)
        Me.PanelCities.Controls.Add(Me.KemptenMeeple)
        Me.PanelCities.Controls.Add(Me.MunchenMeeple)
        Me.PanelCities.Controls.Add(Me.NurnbergMeeple)
        Me.PanelCities.Controls.Add(Me.PassauMeeple)
        Me.PanelCities.Controls.Add(Me.RegensburgMeeple)
        Me.PanelCities.Controls.Add(Me.WurzburgMeeple)
        Me.PanelCities.Controls.Add(Me.CarlsruheMeeple)
        Me.PanelCities.Controls.Add(Me.FreiburgMeeple)
        Me.PanelCities.Controls.Add(Me.MannheimMeeple)
        Me.PanelCities.Controls.Add(Me.BudweisMeeple)
        Me.PanelCities.Controls.Add(Me.LinzMeeple)
        Me.PanelCities.Controls.Add(Me.PilsenMeeple)
        Me.PanelCities.Controls.Add(Me.SalzburgMeeple)
        Me.PanelCities.Location = New System.Drawing.Point(0, 0)
        Me.PanelCities.Name = "PanelCities"
        Me.PanelCities.Size = New System.Drawing.Size(665, 485)
        Me.PanelCities.TabIndex = 36
        '
        'BaselMeeple
        '
        Me.BaselMeeple.BackColor = System.Drawing.Color.Transparent
        Me.BaselMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BaselMeeple.Location = New System.Drawing.Point(14, 399)
        Me.BaselMeeple.Name = "BaselMeeple"
        Me.BaselMeeple.Size = New System.Drawing.Size(70, 26)
        Me.BaselMeeple.TabIndex = 51
        Me.BaselMeeple.TabStop = True
        Me.BaselMeeple.Tag = ""
        '
        'InnsbruckMeeple
        '
        Me.InnsbruckMeeple.BackColor = System.Drawing.Color.Transparent
        Me.InnsbruckMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.InnsbruckMeeple.Location = New System.Drawing.Point(303, 432)
        Me.InnsbruckMeeple.Name = "InnsbruckMeeple"
        Me.InnsbruckMeeple.Size = New System.Drawing.Size(70, 26)
        Me.InnsbruckMeeple.TabIndex = 54
        Me.InnsbruckMeeple.TabStop = True
        Me.InnsbruckMeeple.Tag = ""
        '
        'ZurichMeeple
        '
        Me.ZurichMeeple.BackColor = System.Drawing.Color.Transparent
        Me.ZurichMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ZurichMeeple.Location = New System.Drawing.Point(99, 432)
        Me.ZurichMeeple.Name = "ZurichMeeple"
        Me.ZurichMeeple.Size = New System.Drawing.Size(70, 26)
        Me.ZurichMeeple.TabIndex = 52
        Me.ZurichMeeple.TabStop = True
        Me.ZurichMeeple.Tag = ""
        '
        'LodzMeeple
        '
        Me.LodzMeeple.BackColor = System.Drawing.Color.Transparent
        Me.LodzMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LodzMeeple.Location = New System.Drawing.Point(587, 18)
        Me.LodzMeeple.Name = "LodzMeeple"
        Me.LodzMeeple.Size = New System.Drawing.Size(70, 26)
        Me.LodzMeeple.TabIndex = 47
        Me.LodzMeeple.TabStop = True
        Me.LodzMeeple.Tag = ""
        '
        'SigmaringenMeeple
        '
        Me.SigmaringenMeeple.BackColor = System.Drawing.Color.Transparent
        Me.SigmaringenMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SigmaringenMeeple.Location = New System.Drawing.Point(107, 267)
        Me.SigmaringenMeeple.Name = "SigmaringenMeeple"
        Me.SigmaringenMeeple.Size = New System.Drawing.Size(70, 26)
        Me.SigmaringenMeeple.TabIndex = 43
        Me.SigmaringenMeeple.TabStop = True
        Me.SigmaringenMeeple.Tag = ""
        '
        'StuttgartMeeple
        '
        Me.StuttgartMeeple.BackColor = System.Drawing.Color.Transparent
        Me.StuttgartMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StuttgartMeeple.Location = New System.Drawing.Point(162, 130)
        Me.StuttgartMeeple.Name = "StuttgartMeeple"
        Me.StuttgartMeeple.Size = New System.Drawing.Size(70, 26)
        Me.StuttgartMeeple.TabIndex = 44
        Me.StuttgartMeeple.TabStop = True
        Me.StuttgartMeeple.Tag = ""
        '
        'UlmMeeple
        '
        Me.UlmMeeple.BackColor = System.Drawing.Color.Transparent
        Me.UlmMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UlmMeeple.Location = New System.Drawing.Point(190, 248)
        Me.UlmMeeple.Name = "UlmMeeple"
        Me.UlmMeeple.Size = New System.Drawing.Size(70, 26)
        Me.UlmMeeple.TabIndex = 42
        Me.UlmMeeple.TabStop = True
        Me.UlmMeeple.Tag = ""
        '
        'AugsburgMeeple
        '
        Me.AugsburgMeeple.BackColor = System.Drawing.Color.Transparent
        Me.AugsburgMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AugsburgMeeple.Location = New System.Drawing.Point(280, 279)
        Me.AugsburgMeeple.Name = "AugsburgMeeple"
        Me.AugsburgMeeple.Size = New System.Drawing.Size(70, 26)
        Me.AugsburgMeeple.TabIndex = 35
        Me.AugsburgMeeple.TabStop = True
        Me.AugsburgMeeple.Tag = ""
        '
        'IngolstadtMeeple
        '
        Me.IngolstadtMeeple.BackColor = System.Drawing.Color.Transparent
        Me.IngolstadtMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IngolstadtMeeple.Location = New System.Drawing.Point(329, 201)
        Me.IngolstadtMeeple.Name = "IngolstadtMeeple"
        Me.IngolstadtMeeple.Size = New System.Drawing.Size(70, 26)
        Me.IngolstadtMeeple.TabIndex = 36
        Me.IngolstadtMeeple.TabStop = True
        Me.IngolstadtMeeple.Tag = ""
        '
        'KemptenMeeple
        '
        Me.KemptenMeeple.BackColor = System.Drawing.Color.Transparent
        Me.KemptenMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KemptenMeeple.Location = New System.Drawing.Point(224, 372)
        Me.KemptenMeeple.Name = "KemptenMeeple"
        Me.KemptenMeeple.Size = New System.Drawing.Size(70, 26)
        Me.KemptenMeeple.TabIndex = 53
        Me.KemptenMeeple.TabStop = True
        Me.KemptenMeeple.Tag = ""
        '
        'MunchenMeeple
        '
        Me.MunchenMeeple.BackColor = System.Drawing.Color.Transparent
        Me.MunchenMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MunchenMeeple.Location = New System.Drawing.Point(387, 323)
        Me.MunchenMeeple.Name = "MunchenMeeple"
        Me.MunchenMeeple.Size = New System.Drawing.Size(70, 26)
        Me.MunchenMeeple.TabIndex = 38
        Me.MunchenMeeple.TabStop = True
        Me.MunchenMeeple.Tag = ""
        '
        'NurnbergMeeple
        '
        Me.NurnbergMeeple.BackColor = System.Drawing.Color.Transparent
        Me.NurnbergMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NurnbergMeeple.Location = New System.Drawing.Point(341, 87)
        Me.NurnbergMeeple.Name = "NurnbergMeeple"
        Me.NurnbergMeeple.Size = New System.Drawing.Size(70, 26)
        Me.NurnbergMeeple.TabIndex = 36
        Me.NurnbergMeeple.TabStop = True
        Me.NurnbergMeeple.Tag = ""
        '
        'PassauMeeple
        '
        Me.PassauMeeple.BackColor = System.Drawing.Color.Transparent
        Me.PassauMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PassauMeeple.Location = New System.Drawing.Point(496, 279)
        Me.PassauMeeple.Name = "PassauMeeple"
        Me.PassauMeeple.Size = New System.Drawing.Size(70, 26)
        Me.PassauMeeple.TabIndex = 39
        Me.PassauMeeple.TabStop = True
        Me.PassauMeeple.Tag = ""
        '
        'RegensburgMeeple
        '
        Me.RegensburgMeeple.BackColor = System.Drawing.Color.Transparent
        Me.RegensburgMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RegensburgMeeple.Location = New System.Drawing.Point(431, 152)
        Me.RegensburgMeeple.Name = "RegensburgMeeple"
        Me.RegensburgMeeple.Size = New System.Drawing.Size(70, 26)
        Me.RegensburgMeeple.TabIndex = 37
        Me.RegensburgMeeple.TabStop = True
        Me.RegensburgMeeple.Tag = ""
        '
        'WurzburgMeeple
        '
        Me.WurzburgMeeple.BackColor = System.Drawing.Color.Transparent
        Me.WurzburgMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WurzburgMeeple.Location = New System.Drawing.Point(246, 23)
        Me.WurzburgMeeple.Name = "WurzburgMeeple"
        Me.WurzburgMeeple.Size = New System.Drawing.Size(70, 26)
        Me.WurzburgMeeple.TabIndex = 45
        Me.WurzburgMeeple.TabStop = True
        Me.WurzburgMeeple.Tag = ""
        '
        'CarlsruheMeeple
        '
        Me.CarlsruheMeeple.BackColor = System.Drawing.Color.Transparent
        Me.CarlsruheMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CarlsruheMeeple.Location = New System.Drawing.Point(41, 167)
        Me.CarlsruheMeeple.Name = "CarlsruheMeeple"
        Me.CarlsruheMeeple.Size = New System.Drawing.Size(70, 26)
        Me.CarlsruheMeeple.TabIndex = 48
        Me.CarlsruheMeeple.TabStop = True
        Me.CarlsruheMeeple.Tag = ""
        '
        'FreiburgMeeple
        '
        Me.FreiburgMeeple.BackColor = System.Drawing.Color.Transparent
        Me.FreiburgMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FreiburgMeeple.Location = New System.Drawing.Point(18, 308)
        Me.FreiburgMeeple.Name = "FreiburgMeeple"
        Me.FreiburgMeeple.Size = New System.Drawing.Size(70, 26)
        Me.FreiburgMeeple.TabIndex = 50
        Me.FreiburgMeeple.TabStop = True
        Me.FreiburgMeeple.Tag = ""
        '
        'MannheimMeeple
        '
        Me.MannheimMeeple.BackColor = System.Drawing.Color.Transparent
        Me.MannheimMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MannheimMeeple.Location = New System.Drawing.Point(106, 50)
        Me.MannheimMeeple.Name = "MannheimMeeple"
        Me.MannheimMeeple.Size = New System.Drawing.Size(70, 26)
        Me.MannheimMeeple.TabIndex = 49
        Me.MannheimMeeple.TabStop = True
        Me.MannheimMeeple.Tag = ""
        '
        'BudweisMeeple
        '
        Me.BudweisMeeple.BackColor = System.Drawing.Color.Transparent
        Me.BudweisMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BudweisMeeple.Location = New System.Drawing.Point(591, 142)
        Me.BudweisMeeple.Name = "BudweisMeeple"
        Me.BudweisMeeple.Size = New System.Drawing.Size(70, 26)
        Me.BudweisMeeple.TabIndex = 41
        Me.BudweisMeeple.TabStop = True
        Me.BudweisMeeple.Tag = ""
        '
        'LinzMeeple
        '
        Me.LinzMeeple.BackColor = System.Drawing.Color.Transparent
        Me.LinzMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinzMeeple.Location = New System.Drawing.Point(593, 285)
        Me.LinzMeeple.Name = "LinzMeeple"
        Me.LinzMeeple.Size = New System.Drawing.Size(70, 26)
        Me.LinzMeeple.TabIndex = 40
        Me.LinzMeeple.TabStop = True
        Me.LinzMeeple.Tag = ""
        '
        'PilsenMeeple
        '
        Me.PilsenMeeple.BackColor = System.Drawing.Color.Transparent
        Me.PilsenMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PilsenMeeple.Location = New System.Drawing.Point(468, 28)
        Me.PilsenMeeple.Name = "PilsenMeeple"
        Me.PilsenMeeple.Size = New System.Drawing.Size(70, 26)
        Me.PilsenMeeple.TabIndex = 46
        Me.PilsenMeeple.TabStop = True
        Me.PilsenMeeple.Tag = ""
        '
        'SalzburgMeeple
        '
        Me.SalzburgMeeple.BackColor = System.Drawing.Color.Transparent
        Me.SalzburgMeeple.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SalzburgMeeple.Location = New System.Drawing.Point(578, 419)
        Me.SalzburgMeeple.Name = "SalzburgMeeple"
        Me.SalzburgMeeple.Size = New System.Drawing.Size(70, 26)
        Me.SalzburgMeeple.TabIndex = 55
        Me.SalzburgMeeple.TabStop = True
        Me.SalzburgMeeple.Tag = ""
        '
        'ButtonDonePlacing
        '
        Me.ButtonDonePlacing.Location = New System.Drawing.Point(671, 524)
        Me.ButtonDonePlacing.Name = "ButtonDonePlacing"
        Me.ButtonDonePlacing.Size = New System.Drawing.Size(64, 34)
        Me.ButtonDonePlacing.TabIndex = 37
        Me.ButtonDonePlacing.Text = "Done"
        Me.ButtonDonePlacing.UseVisualStyleBackColor = True
        '
        'ButtonEndTurn
        '
        Me.ButtonEndTurn.Location = New System.Drawing.Point(671, 525)
        Me.ButtonEndTurn.Name = "ButtonEndTurn"
        Me.ButtonEndTurn.Size = New System.Drawing.Size(64, 34)
        Me.ButtonEndTurn.TabIndex = 33
        Me.ButtonEndTurn.Text = "Continue"
        Me.ButtonEndTurn.UseVisualStyleBackColor = True
        '
        'PanelDeck
        '
        Me.PanelDeck.BackColor = System.Drawing.Color.Transparent
        Me.PanelDeck.Controls.Add(Me.LabelCardsLeft)
        Me.PanelDeck.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelDeck.Location = New System.Drawing.Point(876, 525)
        Me.PanelDeck.Name = "PanelDeck"
        Me.PanelDeck.Size = New System.Drawing.Size(47, 70)
        Me.PanelDeck.TabIndex = 32
        '
        'LabelCardsLeft
        '
        Me.LabelCardsLeft.BackColor = System.Drawing.Color.Transparent
        Me.LabelCardsLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCardsLeft.ForeColor = System.Drawing.Color.White
        Me.LabelCardsLeft.Location = New System.Drawing.Point(7, 47)
        Me.LabelCardsLeft.Name = "LabelCardsLeft"
        Me.LabelCardsLeft.Size = New System.Drawing.Size(32, 11)
        Me.LabelCardsLeft.TabIndex = 18
        Me.LabelCardsLeft.Text = "999"
        Me.LabelCardsLeft.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonScore
        '
        Me.ButtonScore.Location = New System.Drawing.Point(671, 561)
        Me.ButtonScore.Name = "ButtonScore"
        Me.ButtonScore.Size = New System.Drawing.Size(64, 34)
        Me.ButtonScore.TabIndex = 31
        Me.ButtonScore.Text = "Score"
        Me.ButtonScore.UseVisualStyleBackColor = True
        '
        'ButtonDiscard
        '
        Me.ButtonDiscard.Location = New System.Drawing.Point(671, 525)
        Me.ButtonDiscard.Name = "ButtonDiscard"
        Me.ButtonDiscard.Size = New System.Drawing.Size(64, 34)
        Me.ButtonDiscard.TabIndex = 30
        Me.ButtonDiscard.Text = "Discard"
        Me.ButtonDiscard.UseVisualStyleBackColor = True
        '
        'PanelBottom
        '
        Me.PanelBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBottom.Controls.Add(Me.PanelText)
        Me.PanelBottom.Controls.Add(Me.PanelBottomLeft)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.Location = New System.Drawing.Point(0, 597)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(926, 101)
        Me.PanelBottom.TabIndex = 29
        '
        'PanelPlayedCards
        '
        Me.PanelPlayedCards.Location = New System.Drawing.Point(307, 0)
        Me.PanelPlayedCards.Name = "PanelPlayedCards"
        Me.PanelPlayedCards.Size = New System.Drawing.Size(65, 101)
        Me.PanelPlayedCards.TabIndex = 0
        '
        'PanelCardSelector1
        '
        Me.PanelCardSelector1.BackgroundImage = CType(resources.GetObject("PanelCardSelector1.BackgroundImage"), System.Drawing.Image)
        Me.PanelCardSelector1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelCardSelector1.Location = New System.Drawing.Point(242, 0)
        Me.PanelCardSelector1.Name = "PanelCardSelector1"
        Me.PanelCardSelector1.Size = New System.Drawing.Size(65, 101)
        Me.PanelCardSelector1.TabIndex = 1
        Me.PanelCardSelector1.Tag = "1"
        '
        'PanelCardSelector2
        '
        Me.PanelCardSelector2.BackgroundImage = CType(resources.GetObject("PanelCardSelector2.BackgroundImage"), System.Drawing.Image)
        Me.PanelCardSelector2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelCardSelector2.Location = New System.Drawing.Point(372, 0)
        Me.PanelCardSelector2.Name = "PanelCardSelector2"
        Me.PanelCardSelector2.Size = New System.Drawing.Size(65, 101)
        Me.PanelCardSelector2.TabIndex = 2
        Me.PanelCardSelector2.Tag = "2"
        '
        'PanelHandCards
        '
        Me.PanelHandCards.AutoScroll = True
        Me.PanelHandCards.BackColor = System.Drawing.Color.Transparent
        Me.PanelHandCards.Location = New System.Drawing.Point(6, 493)
        Me.PanelHandCards.Name = "PanelHandCards"
        Me.PanelHandCards.Size = New System.Drawing.Size(659, 101)
        Me.PanelHandCards.TabIndex = 28
        '
        'LabelTurnInfo
        '
        Me.LabelTurnInfo.AutoSize = True
        Me.LabelTurnInfo.BackColor = System.Drawing.Color.Transparent
        Me.LabelTurnInfo.Location = New System.Drawing.Point(79, 23)
        Me.LabelTurnInfo.Name = "LabelTurnInfo"
        Me.LabelTurnInfo.Size = New System.Drawing.Size(52, 13)
        Me.LabelTurnInfo.TabIndex = 27
        Me.LabelTurnInfo.Text = "No Game"
        '
        'PanelAssistanceButtons
        '
        Me.PanelAssistanceButtons.BackColor = System.Drawing.Color.Transparent
        Me.PanelAssistanceButtons.Controls.Add(Me.ButtonPostmaster)
        Me.PanelAssistanceButtons.Controls.Add(Me.ButtonBailiff)
        Me.PanelAssistanceButtons.Controls.Add(Me.ButtonCoachman)
        Me.PanelAssistanceButtons.Controls.Add(Me.ButtonWainwright)
        Me.PanelAssistanceButtons.Location = New System.Drawing.Point(737, 525)
        Me.PanelAssistanceButtons.Name = "PanelAssistanceButtons"
        Me.PanelAssistanceButtons.Size = New System.Drawing.Size(142, 71)
        Me.PanelAssistanceButtons.TabIndex = 26
        '
        'ButtonPostmaster
        '
        Me.ButtonPostmaster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPostmaster.Image = CType(resources.GetObject("ButtonPostmaster.Image"), System.Drawing.Image)
        Me.ButtonPostmaster.Location = New System.Drawing.Point(-1, -3)
        Me.ButtonPostmaster.Name = "ButtonPostmaster"
        Me.ButtonPostmaster.Size = New System.Drawing.Size(68, 38)
        Me.ButtonPostmaster.TabIndex = 22
        Me.ButtonPostmaster.Tag = "0"
        Me.ButtonPostmaster.UseVisualStyleBackColor = True
        '
        'ButtonBailiff
        '
        Me.ButtonBailiff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonBailiff.Image = CType(resources.GetObject("ButtonBailiff.Image"), System.Drawing.Image)
        Me.ButtonBailiff.Location = New System.Drawing.Point(65, -3)
        Me.ButtonBailiff.Name = "ButtonBailiff"
        Me.ButtonBailiff.Size = New System.Drawing.Size(68, 38)
        Me.ButtonBailiff.TabIndex = 23
        Me.ButtonBailiff.Tag = "1"
        Me.ButtonBailiff.UseVisualStyleBackColor = True
        '
        'ButtonCoachman
        '
        Me.ButtonCoachman.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonCoachman.Image = CType(resources.GetObject("ButtonCoachman.Image"), System.Drawing.Image)
        Me.ButtonCoachman.Location = New System.Drawing.Point(-1, 34)
        Me.ButtonCoachman.Name = "ButtonCoachman"
        Me.ButtonCoachman.Size = New System.Drawing.Size(68, 38)
        Me.ButtonCoachman.TabIndex = 24
        Me.ButtonCoachman.Tag = "2"
        Me.ButtonCoachman.UseVisualStyleBackColor = True
        '
        'ButtonWainwright
        '
        Me.ButtonWainwright.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonWainwright.Image = CType(resources.GetObject("ButtonWainwright.Image"), System.Drawing.Image)
        Me.ButtonWainwright.Location = New System.Drawing.Point(65, 34)
        Me.ButtonWainwright.Name = "ButtonWainwright"
        Me.ButtonWainwright.Size = New System.Drawing.Size(68, 38)
        Me.ButtonWainwright.TabIndex = 25
        Me.ButtonWainwright.Tag = "3"
        Me.ButtonWainwright.UseVisualStyleBackColor = True
        '
        'LabelTurnName
        '
        Me.LabelTurnName.AutoSize = True
        Me.LabelTurnName.BackColor = System.Drawing.Color.Transparent
        Me.LabelTurnName.Location = New System.Drawing.Point(79, 3)
        Me.LabelTurnName.Name = "LabelTurnName"
        Me.LabelTurnName.Size = New System.Drawing.Size(0, 13)
        Me.LabelTurnName.TabIndex = 21
        '
        'PanelPlayers
        '
        Me.PanelPlayers.BackColor = System.Drawing.Color.Transparent
        Me.PanelPlayers.Controls.Add(Me.PanelPlayer1)
        Me.PanelPlayers.Controls.Add(Me.PanelPlayer2)
        Me.PanelPlayers.Controls.Add(Me.PanelPlayer3)
        Me.PanelPlayers.Controls.Add(Me.PanelPlayer4)
        Me.PanelPlayers.Location = New System.Drawing.Point(667, 3)
        Me.PanelPlayers.Name = "PanelPlayers"
        Me.PanelPlayers.Size = New System.Drawing.Size(259, 306)
        Me.PanelPlayers.TabIndex = 20
        '
        'PanelPlayer1
        '
        Me.PanelPlayer1.Controls.Add(Me.LabelName1)
        Me.PanelPlayer1.Controls.Add(Me.LabelNumCards1)
        Me.PanelPlayer1.Controls.Add(Me.PanelCardsPlayed1)
        Me.PanelPlayer1.Controls.Add(Me.LabelPlayerCoach1)
        Me.PanelPlayer1.Controls.Add(Me.LabelPlayerHouses1)
        Me.PanelPlayer1.Controls.Add(Me.LabelPlayerPoints1)
        Me.PanelPlayer1.Location = New System.Drawing.Point(5, 0)
        Me.PanelPlayer1.Name = "PanelPlayer1"
        Me.PanelPlayer1.Size = New System.Drawing.Size(124, 150)
        Me.PanelPlayer1.TabIndex = 23
        Me.PanelPlayer1.Tag = "0"
        '
        'LabelName1
        '
        Me.LabelName1.AutoSize = True
        Me.LabelName1.BackColor = System.Drawing.Color.Transparent
        Me.LabelName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName1.ForeColor = System.Drawing.Color.Black
        Me.LabelName1.Location = New System.Drawing.Point(5, 8)
        Me.LabelName1.Name = "LabelName1"
        Me.LabelName1.Size = New System.Drawing.Size(78, 13)
        Me.LabelName1.TabIndex = 22
        Me.LabelName1.Text = "Player Name"
        '
        'LabelNumCards1
        '
        Me.LabelNumCards1.AutoSize = True
        Me.LabelNumCards1.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumCards1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumCards1.ForeColor = System.Drawing.Color.Black
        Me.LabelNumCards1.Location = New System.Drawing.Point(21, 28)
        Me.LabelNumCards1.Name = "LabelNumCards1"
        Me.LabelNumCards1.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumCards1.TabIndex = 23
        Me.LabelNumCards1.Text = "0"
        '
        'PanelCardsPlayed1
        '
        Me.PanelCardsPlayed1.Location = New System.Drawing.Point(72, 25)
        Me.PanelCardsPlayed1.Name = "PanelCardsPlayed1"
        Me.PanelCardsPlayed1.Size = New System.Drawing.Size(51, 124)
        Me.PanelCardsPlayed1.TabIndex = 24
        '
        'LabelPlayerCoach1
        '
        Me.LabelPlayerCoach1.AutoSize = True
        Me.LabelPlayerCoach1.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerCoach1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerCoach1.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerCoach1.Location = New System.Drawing.Point(21, 97)
        Me.LabelPlayerCoach1.Name = "LabelPlayerCoach1"
        Me.LabelPlayerCoach1.Size = New System.Drawing.Size(14, 13)
        Me.LabelPlayerCoach1.TabIndex = 25
        Me.LabelPlayerCoach1.Text = "0"
        '
        'LabelPlayerHouses1
        '
        Me.LabelPlayerHouses1.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerHouses1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerHouses1.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerHouses1.Location = New System.Drawing.Point(13, 67)
        Me.LabelPlayerHouses1.Name = "LabelPlayerHouses1"
        Me.LabelPlayerHouses1.Size = New System.Drawing.Size(30, 13)
        Me.LabelPlayerHouses1.TabIndex = 26
        Me.LabelPlayerHouses1.Text = "0"
        Me.LabelPlayerHouses1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelPlayerPoints1
        '
        Me.LabelPlayerPoints1.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerPoints1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPlayerPoints1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerPoints1.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerPoints1.Location = New System.Drawing.Point(7, 122)
        Me.LabelPlayerPoints1.Name = "LabelPlayerPoints1"
        Me.LabelPlayerPoints1.Size = New System.Drawing.Size(42, 22)
        Me.LabelPlayerPoints1.TabIndex = 28
        Me.LabelPlayerPoints1.Text = "0"
        Me.LabelPlayerPoints1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelPlayer2
        '
        Me.PanelPlayer2.Controls.Add(Me.LabelName2)
        Me.PanelPlayer2.Controls.Add(Me.LabelNumCards2)
        Me.PanelPlayer2.Controls.Add(Me.PanelCardsPlayed2)
        Me.PanelPlayer2.Controls.Add(Me.LabelPlayerCoach2)
        Me.PanelPlayer2.Controls.Add(Me.LabelPlayerHouses2)
        Me.PanelPlayer2.Controls.Add(Me.LabelPlayerPoints2)
        Me.PanelPlayer2.Location = New System.Drawing.Point(132, 0)
        Me.PanelPlayer2.Name = "PanelPlayer2"
        Me.PanelPlayer2.Size = New System.Drawing.Size(124, 150)
        Me.PanelPlayer2.TabIndex = 24
        Me.PanelPlayer2.Tag = "1"
        '
        'LabelName2
        '
        Me.LabelName2.AutoSize = True
        Me.LabelName2.BackColor = System.Drawing.Color.Transparent
        Me.LabelName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName2.ForeColor = System.Drawing.Color.Black
        Me.LabelName2.Location = New System.Drawing.Point(5, 8)
        Me.LabelName2.Name = "LabelName2"
        Me.LabelName2.Size = New System.Drawing.Size(78, 13)
        Me.LabelName2.TabIndex = 22
        Me.LabelName2.Text = "Player Name"
        '
        'LabelNumCards2
        '
        Me.LabelNumCards2.AutoSize = True
        Me.LabelNumCards2.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumCards2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumCards2.ForeColor = System.Drawing.Color.Black
        Me.LabelNumCards2.Location = New System.Drawing.Point(21, 28)
        Me.LabelNumCards2.Name = "LabelNumCards2"
        Me.LabelNumCards2.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumCards2.TabIndex = 24
        Me.LabelNumCards2.Text = "0"
        '
        'PanelCardsPlayed2
        '
        Me.PanelCardsPlayed2.Location = New System.Drawing.Point(72, 25)
        Me.PanelCardsPlayed2.Name = "PanelCardsPlayed2"
        Me.PanelCardsPlayed2.Size = New System.Drawing.Size(51, 124)
        Me.PanelCardsPlayed2.TabIndex = 25
        '
        'LabelPlayerCoach2
        '
        Me.LabelPlayerCoach2.AutoSize = True
        Me.LabelPlayerCoach2.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerCoach2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerCoach2.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerCoach2.Location = New System.Drawing.Point(21, 97)
        Me.LabelPlayerCoach2.Name = "LabelPlayerCoach2"
        Me.LabelPlayerCoach2.Size = New System.Drawing.Size(14, 13)
        Me.LabelPlayerCoach2.TabIndex = 26
        Me.LabelPlayerCoach2.Text = "0"
        '
        'LabelPlayerHouses2
        '
        Me.LabelPlayerHouses2.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerHouses2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerHouses2.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerHouses2.Location = New System.Drawing.Point(13, 67)
        Me.LabelPlayerHouses2.Name = "LabelPlayerHouses2"
        Me.LabelPlayerHouses2.Size = New System.Drawing.Size(30, 13)
        Me.LabelPlayerHouses2.TabIndex = 27
        Me.LabelPlayerHouses2.Text = "0"
        Me.LabelPlayerHouses2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelPlayerPoints2
        '
        Me.LabelPlayerPoints2.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerPoints2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPlayerPoints2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerPoints2.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerPoints2.Location = New System.Drawing.Point(7, 122)
        Me.LabelPlayerPoints2.Name = "LabelPlayerPoints2"
        Me.LabelPlayerPoints2.Size = New System.Drawing.Size(42, 22)
        Me.LabelPlayerPoints2.TabIndex = 29
        Me.LabelPlayerPoints2.Text = "0"
        Me.LabelPlayerPoints2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelPlayer3
        '
        Me.PanelPlayer3.Controls.Add(Me.LabelName3)
        Me.PanelPlayer3.Controls.Add(Me.LabelNumCards3)
        Me.PanelPlayer3.Controls.Add(Me.PanelCardsPlayed3)
        Me.PanelPlayer3.Controls.Add(Me.LabelPlayerCoach3)
        Me.PanelPlayer3.Controls.Add(Me.LabelPlayerHouses3)
        Me.PanelPlayer3.Controls.Add(Me.LabelPlayerPoints3)
        Me.PanelPlayer3.Location = New System.Drawing.Point(5, 155)
        Me.PanelPlayer3.Name = "PanelPlayer3"
        Me.PanelPlayer3.Size = New System.Drawing.Size(124, 150)
        Me.PanelPlayer3.TabIndex = 25
        Me.PanelPlayer3.Tag = "2"
        '
        'LabelName3
        '
        Me.LabelName3.AutoSize = True
        Me.LabelName3.BackColor = System.Drawing.Color.Transparent
        Me.LabelName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName3.ForeColor = System.Drawing.Color.Black
        Me.LabelName3.Location = New System.Drawing.Point(5, 7)
        Me.LabelName3.Name = "LabelName3"
        Me.LabelName3.Size = New System.Drawing.Size(78, 13)
        Me.LabelName3.TabIndex = 22
        Me.LabelName3.Text = "Player Name"
        '
        'LabelNumCards3
        '
        Me.LabelNumCards3.AutoSize = True
        Me.LabelNumCards3.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumCards3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumCards3.ForeColor = System.Drawing.Color.Black
        Me.LabelNumCards3.Location = New System.Drawing.Point(21, 28)
        Me.LabelNumCards3.Name = "LabelNumCards3"
        Me.LabelNumCards3.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumCards3.TabIndex = 24
        Me.LabelNumCards3.Text = "0"
        '
        'PanelCardsPlayed3
        '
        Me.PanelCardsPlayed3.Location = New System.Drawing.Point(72, 25)
        Me.PanelCardsPlayed3.Name = "PanelCardsPlayed3"
        Me.PanelCardsPlayed3.Size = New System.Drawing.Size(51, 124)
        Me.PanelCardsPlayed3.TabIndex = 25
        '
        'LabelPlayerCoach3
        '
        Me.LabelPlayerCoach3.AutoSize = True
        Me.LabelPlayerCoach3.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerCoach3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerCoach3.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerCoach3.Location = New System.Drawing.Point(21, 97)
        Me.LabelPlayerCoach3.Name = "LabelPlayerCoach3"
        Me.LabelPlayerCoach3.Size = New System.Drawing.Size(14, 13)
        Me.LabelPlayerCoach3.TabIndex = 27
        Me.LabelPlayerCoach3.Text = "0"
        '
        'LabelPlayerHouses3
        '
        Me.LabelPlayerHouses3.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerHouses3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerHouses3.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerHouses3.Location = New System.Drawing.Point(13, 67)
        Me.LabelPlayerHouses3.Name = "LabelPlayerHouses3"
        Me.LabelPlayerHouses3.Size = New System.Drawing.Size(30, 13)
        Me.LabelPlayerHouses3.TabIndex = 28
        Me.LabelPlayerHouses3.Text = "0"
        Me.LabelPlayerHouses3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelPlayerPoints3
        '
        Me.LabelPlayerPoints3.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerPoints3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPlayerPoints3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerPoints3.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerPoints3.Location = New System.Drawing.Point(7, 121)
        Me.LabelPlayerPoints3.Name = "LabelPlayerPoints3"
        Me.LabelPlayerPoints3.Size = New System.Drawing.Size(42, 22)
        Me.LabelPlayerPoints3.TabIndex = 30
        Me.LabelPlayerPoints3.Text = "0"
        Me.LabelPlayerPoints3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelPlayer4
        '
        Me.PanelPlayer4.Controls.Add(Me.LabelName4)
        Me.PanelPlayer4.Controls.Add(Me.LabelNumCards4)
        Me.PanelPlayer4.Controls.Add(Me.PanelCardsPlayed4)
        Me.PanelPlayer4.Controls.Add(Me.LabelPlayerCoach4)
        Me.PanelPlayer4.Controls.Add(Me.LabelPlayerHouses4)
        Me.PanelPlayer4.Controls.Add(Me.LabelPlayerPoints4)
        Me.PanelPlayer4.Location = New System.Drawing.Point(132, 155)
        Me.PanelPlayer4.Name = "PanelPlayer4"
        Me.PanelPlayer4.Size = New System.Drawing.Size(124, 150)
        Me.PanelPlayer4.TabIndex = 26
        Me.PanelPlayer4.Tag = "3"
        '
        'LabelName4
        '
        Me.LabelName4.AutoSize = True
        Me.LabelName4.BackColor = System.Drawing.Color.Transparent
        Me.LabelName4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelName4.ForeColor = System.Drawing.Color.Black
        Me.LabelName4.Location = New System.Drawing.Point(5, 7)
        Me.LabelName4.Name = "LabelName4"
        Me.LabelName4.Size = New System.Drawing.Size(78, 13)
        Me.LabelName4.TabIndex = 22
        Me.LabelName4.Text = "Player Name"
        '
        'LabelNumCards4
        '
        Me.LabelNumCards4.AutoSize = True
        Me.LabelNumCards4.BackColor = System.Drawing.Color.Transparent
        Me.LabelNumCards4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNumCards4.ForeColor = System.Drawing.Color.Black
        Me.LabelNumCards4.Location = New System.Drawing.Point(21, 28)
        Me.LabelNumCards4.Name = "LabelNumCards4"
        Me.LabelNumCards4.Size = New System.Drawing.Size(14, 13)
        Me.LabelNumCards4.TabIndex = 24
        Me.LabelNumCards4.Text = "0"
        '
        'PanelCardsPlayed4
        '
        Me.PanelCardsPlayed4.Location = New System.Drawing.Point(72, 25)
        Me.PanelCardsPlayed4.Name = "PanelCardsPlayed4"
        Me.PanelCardsPlayed4.Size = New System.Drawing.Size(51, 124)
        Me.PanelCardsPlayed4.TabIndex = 25
        '
        'LabelPlayerCoach4
        '
        Me.LabelPlayerCoach4.AutoSize = True
        Me.LabelPlayerCoach4.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerCoach4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerCoach4.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerCoach4.Location = New System.Drawing.Point(21, 97)
        Me.LabelPlayerCoach4.Name = "LabelPlayerCoach4"
        Me.LabelPlayerCoach4.Size = New System.Drawing.Size(14, 13)
        Me.LabelPlayerCoach4.TabIndex = 27
        Me.LabelPlayerCoach4.Text = "0"
        '
        'LabelPlayerHouses4
        '
        Me.LabelPlayerHouses4.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerHouses4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerHouses4.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerHouses4.Location = New System.Drawing.Point(13, 67)
        Me.LabelPlayerHouses4.Name = "LabelPlayerHouses4"
        Me.LabelPlayerHouses4.Size = New System.Drawing.Size(30, 13)
        Me.LabelPlayerHouses4.TabIndex = 28
        Me.LabelPlayerHouses4.Text = "0"
        Me.LabelPlayerHouses4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LabelPlayerPoints4
        '
        Me.LabelPlayerPoints4.BackColor = System.Drawing.Color.Transparent
        Me.LabelPlayerPoints4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPlayerPoints4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPlayerPoints4.ForeColor = System.Drawing.Color.Black
        Me.LabelPlayerPoints4.Location = New System.Drawing.Point(7, 121)
        Me.LabelPlayerPoints4.Name = "LabelPlayerPoints4"
        Me.LabelPlayerPoints4.Size = New System.Drawing.Size(42, 22)
        Me.LabelPlayerPoints4.TabIndex = 30
        Me.LabelPlayerPoints4.Text = "0"
        Me.LabelPlayerPoints4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelDisplayCards
        '
        Me.PanelDisplayCards.BackColor = System.Drawing.Color.Transparent
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw1)
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw2)
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw3)
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw6)
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw4)
        Me.PanelDisplayCards.Controls.Add(Me.PictureBoxDraw5)
        Me.PanelDisplayCards.Location = New System.Drawing.Point(691, 311)
        Me.PanelDisplayCards.Name = "PanelDisplayCards"
        Me.PanelDisplayCards.Size = New System.Drawing.Size(243, 211)
        Me.PanelDisplayCards.TabIndex = 19
        '
        'PictureBoxDraw1
        '
        Me.PictureBoxDraw1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw1.Location = New System.Drawing.Point(23, 3)
        Me.PictureBoxDraw1.Name = "PictureBoxDraw1"
        Me.PictureBoxDraw1.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw1.TabIndex = 11
        Me.PictureBoxDraw1.TabStop = False
        '
        'PictureBoxDraw2
        '
        Me.PictureBoxDraw2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw2.Location = New System.Drawing.Point(94, 3)
        Me.PictureBoxDraw2.Name = "PictureBoxDraw2"
        Me.PictureBoxDraw2.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw2.TabIndex = 12
        Me.PictureBoxDraw2.TabStop = False
        '
        'PictureBoxDraw3
        '
        Me.PictureBoxDraw3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw3.Location = New System.Drawing.Point(165, 3)
        Me.PictureBoxDraw3.Name = "PictureBoxDraw3"
        Me.PictureBoxDraw3.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw3.TabIndex = 13
        Me.PictureBoxDraw3.TabStop = False
        '
        'PictureBoxDraw6
        '
        Me.PictureBoxDraw6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw6.Location = New System.Drawing.Point(165, 108)
        Me.PictureBoxDraw6.Name = "PictureBoxDraw6"
        Me.PictureBoxDraw6.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw6.TabIndex = 16
        Me.PictureBoxDraw6.TabStop = False
        '
        'PictureBoxDraw4
        '
        Me.PictureBoxDraw4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw4.Location = New System.Drawing.Point(23, 108)
        Me.PictureBoxDraw4.Name = "PictureBoxDraw4"
        Me.PictureBoxDraw4.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw4.TabIndex = 14
        Me.PictureBoxDraw4.TabStop = False
        '
        'PictureBoxDraw5
        '
        Me.PictureBoxDraw5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDraw5.Location = New System.Drawing.Point(94, 108)
        Me.PictureBoxDraw5.Name = "PictureBoxDraw5"
        Me.PictureBoxDraw5.Size = New System.Drawing.Size(65, 101)
        Me.PictureBoxDraw5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxDraw5.TabIndex = 15
        Me.PictureBoxDraw5.TabStop = False
        '
        'PanelRoute7
        '
        Me.PanelRoute7.BackColor = System.Drawing.Color.Transparent
        Me.PanelRoute7.Location = New System.Drawing.Point(5, 78)
        Me.PanelRoute7.Name = "PanelRoute7"
        Me.PanelRoute7.Size = New System.Drawing.Size(35, 34)
        Me.PanelRoute7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelRoute7.TabIndex = 7
        Me.PanelRoute7.TabStop = False
        Me.PanelRoute7.Visible = False
        '
        'PanelBlue
        '
        Me.PanelBlue.BackColor = System.Drawing.Color.Transparent
        Me.PanelBlue.Location = New System.Drawing.Point(162, 449)
        Me.PanelBlue.Name = "PanelBlue"
        Me.PanelBlue.Size = New System.Drawing.Size(35, 34)
        Me.PanelBlue.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelBlue.TabIndex = 8
        Me.PanelBlue.TabStop = False
        Me.PanelBlue.Visible = False
        '
        'PanelEachProvince
        '
        Me.PanelEachProvince.BackColor = System.Drawing.Color.Transparent
        Me.PanelEachProvince.Location = New System.Drawing.Point(41, 42)
        Me.PanelEachProvince.Name = "PanelEachProvince"
        Me.PanelEachProvince.Size = New System.Drawing.Size(35, 34)
        Me.PanelEachProvince.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelEachProvince.TabIndex = 8
        Me.PanelEachProvince.TabStop = False
        Me.PanelEachProvince.Visible = False
        '
        'PanelGrey
        '
        Me.PanelGrey.BackColor = System.Drawing.Color.Transparent
        Me.PanelGrey.Location = New System.Drawing.Point(440, 230)
        Me.PanelGrey.Name = "PanelGrey"
        Me.PanelGrey.Size = New System.Drawing.Size(35, 34)
        Me.PanelGrey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelGrey.TabIndex = 9
        Me.PanelGrey.TabStop = False
        Me.PanelGrey.Visible = False
        '
        'PanelFirstOut
        '
        Me.PanelFirstOut.BackColor = System.Drawing.Color.Transparent
        Me.PanelFirstOut.Location = New System.Drawing.Point(41, 6)
        Me.PanelFirstOut.Name = "PanelFirstOut"
        Me.PanelFirstOut.Size = New System.Drawing.Size(35, 34)
        Me.PanelFirstOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelFirstOut.TabIndex = 5
        Me.PanelFirstOut.TabStop = False
        Me.PanelFirstOut.Visible = False
        '
        'PanelRed
        '
        Me.PanelRed.BackColor = System.Drawing.Color.Transparent
        Me.PanelRed.Location = New System.Drawing.Point(578, 224)
        Me.PanelRed.Name = "PanelRed"
        Me.PanelRed.Size = New System.Drawing.Size(35, 34)
        Me.PanelRed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelRed.TabIndex = 9
        Me.PanelRed.TabStop = False
        Me.PanelRed.Visible = False
        '
        'PanelRoute6
        '
        Me.PanelRoute6.BackColor = System.Drawing.Color.Transparent
        Me.PanelRoute6.Location = New System.Drawing.Point(5, 42)
        Me.PanelRoute6.Name = "PanelRoute6"
        Me.PanelRoute6.Size = New System.Drawing.Size(35, 34)
        Me.PanelRoute6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelRoute6.TabIndex = 6
        Me.PanelRoute6.TabStop = False
        Me.PanelRoute6.Visible = False
        '
        'PanelGreen
        '
        Me.PanelGreen.BackColor = System.Drawing.Color.Transparent
        Me.PanelGreen.Location = New System.Drawing.Point(151, 213)
        Me.PanelGreen.Name = "PanelGreen"
        Me.PanelGreen.Size = New System.Drawing.Size(35, 34)
        Me.PanelGreen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelGreen.TabIndex = 8
        Me.PanelGreen.TabStop = False
        Me.PanelGreen.Visible = False
        '
        'PanelRoute5
        '
        Me.PanelRoute5.BackColor = System.Drawing.Color.Transparent
        Me.PanelRoute5.Location = New System.Drawing.Point(5, 6)
        Me.PanelRoute5.Name = "PanelRoute5"
        Me.PanelRoute5.Size = New System.Drawing.Size(35, 34)
        Me.PanelRoute5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelRoute5.TabIndex = 4
        Me.PanelRoute5.TabStop = False
        Me.PanelRoute5.Visible = False
        '
        'PanelPurple
        '
        Me.PanelPurple.BackColor = System.Drawing.Color.Transparent
        Me.PanelPurple.Location = New System.Drawing.Point(191, 15)
        Me.PanelPurple.Name = "PanelPurple"
        Me.PanelPurple.Size = New System.Drawing.Size(35, 34)
        Me.PanelPurple.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PanelPurple.TabIndex = 10
        Me.PanelPurple.TabStop = False
        Me.PanelPurple.Visible = False
        '
        'Map2
        '
        Me.Map2.BackgroundImage = CType(resources.GetObject("Map2.BackgroundImage"), System.Drawing.Image)
        Me.Map2.Location = New System.Drawing.Point(696, 54)
        Me.Map2.Name = "Map2"
        Me.Map2.Size = New System.Drawing.Size(226, 183)
        Me.Map2.TabIndex = 1
        '
        'ImageListChips
        '
        Me.ImageListChips.ImageStream = CType(resources.GetObject("ImageListChips.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListChips.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListChips.Images.SetKeyName(0, "3pt-blue.jpg")
        Me.ImageListChips.Images.SetKeyName(1, "2pt-blue.jpg")
        Me.ImageListChips.Images.SetKeyName(2, "1pt-blue.jpg")
        Me.ImageListChips.Images.SetKeyName(3, "3pt-purple.jpg")
        Me.ImageListChips.Images.SetKeyName(4, "2pt-purple.jpg")
        Me.ImageListChips.Images.SetKeyName(5, "1pt-purple.jpg")
        Me.ImageListChips.Images.SetKeyName(6, "3pt-green.jpg")
        Me.ImageListChips.Images.SetKeyName(7, "2pt-green.jpg")
        Me.ImageListChips.Images.SetKeyName(8, "1pt-green.jpg")
        Me.ImageListChips.Images.SetKeyName(9, "4pt-red.jpg")
        Me.ImageListChips.Images.SetKeyName(10, "3pt-red.jpg")
        Me.ImageListChips.Images.SetKeyName(11, "2pt-red.jpg")
        Me.ImageListChips.Images.SetKeyName(12, "5pt-grey.jpg")
        Me.ImageListChips.Images.SetKeyName(13, "4pt-grey.jpg")
        Me.ImageListChips.Images.SetKeyName(14, "3pt-grey.jpg")
        Me.ImageListChips.Images.SetKeyName(15, "2pt-grey.jpg")
        Me.ImageListChips.Images.SetKeyName(16, "1pt-out first.jpg")
        Me.ImageListChips.Images.SetKeyName(17, "2pt-five route.jpg")
        Me.ImageListChips.Images.SetKeyName(18, "1pt-five route.jpg")
        Me.ImageListChips.Images.SetKeyName(19, "3pt-six route.jpg")
        Me.ImageListChips.Images.SetKeyName(20, "2pt-six route.jpg")
        Me.ImageListChips.Images.SetKeyName(21, "1pt-six route.jpg")
        Me.ImageListChips.Images.SetKeyName(22, "4pt-seven route.jpg")
        Me.ImageListChips.Images.SetKeyName(23, "3pt-seven route.jpg")
        Me.ImageListChips.Images.SetKeyName(24, "2pt-seven route.jpg")
        Me.ImageListChips.Images.SetKeyName(25, "1pt-seven route.jpg")
        Me.ImageListChips.Images.SetKeyName(26, "6pt-one in each province.jpg")
        Me.ImageListChips.Images.SetKeyName(27, "5pt-one in each province.jpg")
        Me.ImageListChips.Images.SetKeyName(28, "4pt-one in each province.jpg")
        Me.ImageListChips.Images.SetKeyName(29, "3pt-one in each province.jpg")
        '
        'ImageListCards
        '
        Me.ImageListCards.ImageStream = CType(resources.GetObject("ImageListCards.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListCards.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListCards.Images.SetKeyName(0, "blue-basel.jpg")
        Me.ImageListCards.Images.SetKeyName(1, "blue-innsbruck.jpg")
        Me.ImageListCards.Images.SetKeyName(2, "blue-zurich.jpg")
        Me.ImageListCards.Images.SetKeyName(3, "darkgrey-lodz.jpg")
        Me.ImageListCards.Images.SetKeyName(4, "green-sigmaringen.jpg")
        Me.ImageListCards.Images.SetKeyName(5, "green-stuttgart.jpg")
        Me.ImageListCards.Images.SetKeyName(6, "green-ulm.jpg")
        Me.ImageListCards.Images.SetKeyName(7, "grey-augsburg.jpg")
        Me.ImageListCards.Images.SetKeyName(8, "grey-ingolstadt.jpg")
        Me.ImageListCards.Images.SetKeyName(9, "grey-kempten.jpg")
        Me.ImageListCards.Images.SetKeyName(10, "grey-munchen.jpg")
        Me.ImageListCards.Images.SetKeyName(11, "grey-nurnberg.jpg")
        Me.ImageListCards.Images.SetKeyName(12, "grey-passau.jpg")
        Me.ImageListCards.Images.SetKeyName(13, "grey-regensburg.jpg")
        Me.ImageListCards.Images.SetKeyName(14, "grey-wursburg.jpg")
        Me.ImageListCards.Images.SetKeyName(15, "purple-carlsruhe.jpg")
        Me.ImageListCards.Images.SetKeyName(16, "purple-freiburg.jpg")
        Me.ImageListCards.Images.SetKeyName(17, "purple-mannheim.jpg")
        Me.ImageListCards.Images.SetKeyName(18, "red-budweis.jpg")
        Me.ImageListCards.Images.SetKeyName(19, "red-linz.jpg")
        Me.ImageListCards.Images.SetKeyName(20, "red-pilsen.jpg")
        Me.ImageListCards.Images.SetKeyName(21, "red-salzburg.jpg")
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RulesToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(926, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.ToolStripSeparator1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.FileToolStripMenuItem.Text = "Game"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(122, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'RulesToolStripMenuItem
        '
        Me.RulesToolStripMenuItem.Name = "RulesToolStripMenuItem"
        Me.RulesToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.RulesToolStripMenuItem.Text = "Rules"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ImageListCitieNames
        '
        Me.ImageListCitieNames.ImageStream = CType(resources.GetObject("ImageListCitieNames.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListCitieNames.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListCitieNames.Images.SetKeyName(0, "blue-basel.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(1, "blue-innsbruck.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(2, "blue-zurich.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(3, "darkgrey-lodz.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(4, "green-sigmaringen.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(5, "green-stuttgart.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(6, "green-ulm.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(7, "grey-augsburg.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(8, "grey-ingolstadt.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(9, "grey-kempton.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(10, "grey-munchen.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(11, "grey-nurnberg.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(12, "grey-passau.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(13, "grey-regensburg.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(14, "grey-wurzburg.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(15, "purple-carlsruhe.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(16, "purple-freiburg.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(17, "purple-mannheim.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(18, "red-budweis.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(19, "red-linz.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(20, "red-pilsen.jpg")
        Me.ImageListCitieNames.Images.SetKeyName(21, "red-salzburg.jpg")
        '
        'LabelLog
        '
        Me.LabelLog.AutoSize = True
        Me.LabelLog.BackColor = System.Drawing.Color.Transparent
        Me.LabelLog.Location = New System.Drawing.Point(7, 5)
        Me.LabelLog.Name = "LabelLog"
        Me.LabelLog.Size = New System.Drawing.Size(0, 13)
        Me.LabelLog.TabIndex = 38
        '
        'TextScroller
        '
        Me.TextScroller.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TextScroller.Location = New System.Drawing.Point(0, 92)
        Me.TextScroller.Name = "TextScroller"
        Me.TextScroller.Size = New System.Drawing.Size(252, 5)
        Me.TextScroller.TabIndex = 39
        '
        'PanelText
        '
        Me.PanelText.AutoScroll = True
        Me.PanelText.BackColor = System.Drawing.Color.Gainsboro
        Me.PanelText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelText.Controls.Add(Me.TextScroller)
        Me.PanelText.Controls.Add(Me.LabelLog)
        Me.PanelText.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelText.Location = New System.Drawing.Point(670, 0)
        Me.PanelText.Name = "PanelText"
        Me.PanelText.Size = New System.Drawing.Size(254, 99)
        Me.PanelText.TabIndex = 39
        '
        'PanelBottomLeft
        '
        Me.PanelBottomLeft.Controls.Add(Me.PanelCardSelector1)
        Me.PanelBottomLeft.Controls.Add(Me.PanelPlayedCards)
        Me.PanelBottomLeft.Controls.Add(Me.PanelCardSelector2)
        Me.PanelBottomLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelBottomLeft.Location = New System.Drawing.Point(0, 0)
        Me.PanelBottomLeft.Name = "PanelBottomLeft"
        Me.PanelBottomLeft.Size = New System.Drawing.Size(665, 99)
        Me.PanelBottomLeft.TabIndex = 3
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 722)
        Me.Controls.Add(Me.Map1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Map2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Thurn & Taxis"
        Me.Map1.ResumeLayout(False)
        Me.Map1.PerformLayout()
        Me.PanelCities.ResumeLayout(False)
        Me.PanelDeck.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.PanelAssistanceButtons.ResumeLayout(False)
        Me.PanelPlayers.ResumeLayout(False)
        Me.PanelPlayer1.ResumeLayout(False)
        Me.PanelPlayer1.PerformLayout()
        Me.PanelPlayer2.ResumeLayout(False)
        Me.PanelPlayer2.PerformLayout()
        Me.PanelPlayer3.ResumeLayout(False)
        Me.PanelPlayer3.PerformLayout()
        Me.PanelPlayer4.ResumeLayout(False)
        Me.PanelPlayer4.PerformLayout()
        Me.PanelDisplayCards.ResumeLayout(False)
        CType(Me.PictureBoxDraw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDraw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDraw3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDraw6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDraw4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDraw5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelRoute7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelBlue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelEachProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelGrey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelFirstOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelRoute6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelGreen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelRoute5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelPurple, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelText.ResumeLayout(False)
        Me.PanelText.PerformLayout()
        Me.PanelBottomLeft.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
