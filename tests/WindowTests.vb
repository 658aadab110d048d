''' <summary>
''' The program's windows: the board, the Options dialog, a new game, Rules, About and the houses on
''' the map.
''' </summary>
<Collection("Board")>
Public Class WindowTests

    <Fact>
    Public Sub MainWindowOpensOnStageStart()
        Dim Board As Form1 = OpenBoard()

        ' A fresh board is at stage Start with no game and 22 city panels.
        Assert.Equal("Start", Stage(Board))
        Assert.Equal("No Game", Board.LabelTurnInfo.Text)
        Assert.False(CBool(Read(Board, "GameStarted")))
        Assert.Equal(22, Board.PanelCities.Controls.Count)
        Board.Close()
    End Sub

    <Fact>
    Public Sub OptionsShowDefaultsAndStartSavesThemForTheNextDialog()
        Dim Config As New Xml.XmlDocument
        Config.Load(SavedConfig.FilePath)
        ' Clearing the saved Player entries makes the dialog fall back to its defaults.
        For Each Saved As Xml.XmlNode In Config.SelectNodes("/configuration/appSettings/add[starts-with(@key, 'Player')]")
            Saved.ParentNode.RemoveChild(Saved)
        Next
        Config.Save(SavedConfig.FilePath)

        Dim Dialog As New Options
        ' Names, seats and types are compared in the panels' control order.
        Assert.Equal("Anna,Bella,Clara,Dora", Names(From Box As Control In Dialog.PanelName.Controls Where TypeOf Box Is TextBox Select Box.Text))
        Assert.Equal("First,Second,Random,None", Names(From Box As Control In Dialog.PanelSeat.Controls Where TypeOf Box Is ComboBox Select Box.Text))
        Assert.Equal("Human,Computer,Computer,Computer", Names(From Box As Control In Dialog.PanelType.Controls Where TypeOf Box Is ComboBox Select Box.Text))

        ' The callback is registered before ShowDialog, which blocks until the dialog closes;
        ' clicking Start inside the callback is what ends it with OK.
        WhenShown(Of Options)(Sub(Shown)
                                  Shown.TextBox2.Text = "Zoe"
                                  Shown.ComboBoxType2.SelectedItem = "Human"
                                  Shown.ComboBox4.SelectedItem = "Fourth"
                                  Shown.ButtonStart.PerformClick()
                              End Sub)
        Assert.Equal(DialogResult.OK, Dialog.ShowDialog())
        Assert.Equal("Zoe", Dialog(1).Name)
        ' Start writes the choices to the config file, keyed by player index.
        Assert.Contains("key=""Player1Name"" value=""Zoe""", IO.File.ReadAllText(SavedConfig.FilePath))

        ' A second dialog is expected to come up with the saved name, type and seat.
        Dim Again As New Options
        Assert.Equal("Zoe", Again.TextBox2.Text)
        Assert.Equal("Human", Again.ComboBoxType2.Text)
        Assert.Equal("Fourth", Again.ComboBox4.Text)
        Assert.Equal(Options.SeatNumber.Fourth, Again(3).Seat)
    End Sub

    <Fact>
    Public Sub NewGameSeatsPlayersDealsSixCardsAndStartsTheFirstSeatsDraw()
        Dim Board As Form1 = OpenBoard()
        ' Anna is seated First and Bella Second, Clara takes the Random seat, so she lands in seat
        ' 2 or 3, and Dora, set to None, gets no seat.
        NewGame(Board, {"Human", "Computer", "Computer", "Computer"}, {"First", "Second", "Random", "None"})

        Assert.True(CBool(Read(Board, "GameStarted")))
        Assert.Equal("Anna", Seat(Board, 0, 0).Text)
        Assert.Equal("Bella", Seat(Board, 1, 0).Text)
        Assert.Contains("Clara", {Seat(Board, 2, 0).Text, Seat(Board, 3, 0).Text})
        Assert.DoesNotContain("Dora", {Seat(Board, 2, 0).Text, Seat(Board, 3, 0).Text})
        Assert.Equal("20", Seat(Board, 1, 4).Text)
        ' Every face-up card must hold a real card and show its picture.
        For Each FaceUp As PictureBox In Board.PanelDisplayCards.Controls
            Assert.NotEqual(CInt(Card("None")), CInt(FaceUp.Tag))
            Assert.NotNull(FaceUp.Image)
        Next
        ' Play opens with seat 0 in the Draw stage, with the display cards enabled for choosing
        ' two.
        Assert.Equal(0, CInt(Read(Board, "PlayerTurn")))
        Assert.Equal("Draw", Stage(Board))
        Assert.Equal("Anna's turn", Board.LabelTurnName.Text)
        Assert.Equal("Select two cards", Board.LabelTurnInfo.Text)
        Assert.True(Board.PanelDisplayCards.Enabled)
    End Sub

    <Fact>
    Public Sub RulesWindowShowsTheRules()
        Dim Board As Form1 = OpenBoard()
        Board.RulesToolStripMenuItem.PerformClick()

        ' The Rules window opens without blocking, so it is looked up among the open forms, and
        ' Single also requires exactly one instance.
        Dim Rules As FormRules = Application.OpenForms.OfType(Of FormRules)().Single()
        Assert.True(Rules.Visible)
        Assert.Contains("Postmaster", Rules.RichTextBox1.Text)
        Assert.Contains("Place houses", Rules.RichTextBox1.Text)
        Rules.Close()
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTitleAndVersionAndOkClosesIt()
        Dim Board As Form1 = OpenBoard()
        Dim Shown As AboutBox1 = Nothing
        Dim Lines As String = Nothing
        ' The handler records the title and version text and then presses OK, so the menu click
        ' below returns.
        WhenShown(Of AboutBox1)(Sub(About)
                                    Shown = About
                                    Lines = About.LabelTitle.Text & " " & About.LabelVersion.Text
                                    About.ButtonOK.PerformClick()
                                End Sub)

        Board.AboutToolStripMenuItem.PerformClick()

        Dim Program As Reflection.AssemblyName = GetType(Form1).Assembly.GetName()
        ' The title is expected to be the assembly name, followed by " Version " and the full
        ' assembly version.
        Assert.Equal(Program.Name & " Version " & Program.Version.ToString, Lines)
        ' Pressing OK is expected to dispose the box.
        Assert.True(Shown.IsDisposed)
    End Sub

    <Fact>
    Public Sub HousePlacedInACityIsDrawnOnThatCitysPanel()
        Dim Board As Form1 = AnnaAgainstBella()
        ' The control in column 2 of Anna's seat is given the Ulm and Augsburg cards before the
        ' turn is played.
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        DrawTwoAndPlay(Board, "GreyMunchen", "GreenStuttgart", "GreyMunchen", Board.PanelCardSelector2)
        Board.ButtonScore.PerformClick()
        ' Ulm's panel is clicked during placing, and Done ends the placing step.
        ClickOn(Board.PanelCities.Controls(CInt(Card("GreenUlm"))))
        Board.ButtonDonePlacing.PerformClick()

        ' Afterwards Augsburg's panel must show red at pixel (14, 14), Munchen's panel must have
        ' an image, and Ulm's must have none.
        Dim Augsburg As Bitmap = Board.PanelCities.Controls(CInt(Card("GreyAugsburg"))).BackgroundImage
        Assert.Equal(Color.Red.ToArgb, Augsburg.GetPixel(14, 14).ToArgb)
        Assert.NotNull(Board.PanelCities.Controls(CInt(Card("GreyMunchen"))).BackgroundImage)
        Assert.Null(Board.PanelCities.Controls(CInt(Card("GreenUlm"))).BackgroundImage)
    End Sub

End Class
