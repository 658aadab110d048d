''' <summary>
''' A human player's turn, played from the board: draw, assistants, play, score or continue,
''' discard, place houses, the points panel and the confirmations.
''' </summary>
<Collection("Board")>
Public Class HumanTurnTests

    ''' <summary>
    ''' Joins the names of the visible assistant buttons in control order, giving an empty string
    ''' when none are shown.
    ''' </summary>
    Private Shared Function AssistantsShown(ByVal board As Form1) As String
        Return Names(From Button As Control In board.PanelAssistanceButtons.Controls Where Button.Visible Select Button.Name)
    End Function

    ''' <summary>Anna's first turn: Ulm and Augsburg drawn, Ulm played; Bella then plays hers.</summary>
    Private Shared Function AnnasSecondTurn() As Form1
        Dim Board As Form1 = AnnaAgainstBella()
        ' Bella's computer turn runs inside the final click, so the board returns at Anna's draw
        ' with Augsburg still in her hand.
        DrawTwoAndPlay(Board, "GreenUlm", "GreyAugsburg", "GreenUlm", Board.PanelCardSelector1)
        Return Board
    End Function

    <Fact>
    Public Sub DrawTakesAFaceUpCardAndOneFromTheDeckThenGoesToPlay()
        Dim Board As Form1 = AnnaAgainstBella()
        ' This is the form's own queue, so its Count keeps following the draws made below.
        Dim Deck As Queue = Read(Board, "DrawPile")
        Dim InDeck As Integer = Deck.Count
        Board.PictureBoxDraw3.Tag = Card("RedLinz")

        ' Taking face-up slot 3 refills it from the deck, so the deck shrinks by one and the slot
        ' is not left "None".
        ClickOn(Board.PictureBoxDraw3)

        Assert.Equal("RedLinz", Names(Seat(Board, 0, 1).Tag))
        Assert.Equal(InDeck - 1, Deck.Count)
        Assert.NotEqual("None", Board.PictureBoxDraw3.Tag.ToString)
        Assert.NotNull(Board.PictureBoxDraw3.Image)
        Assert.Equal("Select one card", Board.LabelTurnInfo.Text)

        ' The deck click is the second draw, and it moves the turn to Play, where no assistant is
        ' offered.
        ClickOn(Board.PanelDeck)

        Assert.Equal("2", Seat(Board, 0, 1).Text)
        Assert.Equal(2, Board.PanelHandCards.Controls.Count)
        Assert.Equal(InDeck - 2, Deck.Count)
        Assert.Equal("Play", Stage(Board))
        Assert.Equal("", AssistantsShown(Board))
    End Sub

    <Fact>
    Public Sub BailiffReplacesTheSixFaceUpCardsAndIsUsedUp()
        Dim Board As Form1 = AnnasSecondTurn()
        ' All three assistants are offered, in this order, at the draw of a turn after Anna's
        ' first.
        Assert.Equal("ButtonPostmaster,ButtonBailiff,ButtonCoachman", AssistantsShown(Board))
        ' The six face-up cards are snapshotted so the discard pile can be compared with them
        ' after the Bailiff.
        Dim FaceUp As String = Names(From Picture As Control In Board.PanelDisplayCards.Controls Select Picture.Tag)

        Board.ButtonBailiff.PerformClick()

        Dim Discarded As Array = Read(Board, "DiscardPile")
        ' The six replaced cards must end the discard pile in their slot order.
        Assert.Equal(FaceUp, Names(Discarded.Cast(Of Object)().Skip(Discarded.Length - 6)))
        Assert.True(CBool(Read(Board, "AssistanceUsed")))
        Assert.Equal("", AssistantsShown(Board))
        Assert.Equal("Draw", Stage(Board))
        Assert.Equal("Select one card", Board.LabelTurnInfo.Text)
    End Sub

    <Fact>
    Public Sub CoachmanAfterOneDrawLetsTwoCardsBePlayed()
        Dim Board As Form1 = AnnasSecondTurn()
        Take(Board, "GreyKempten")

        ' Called after a single draw, the Coachman skips the second draw and allows two plays.
        Board.ButtonCoachman.PerformClick()

        Assert.Equal("Play", Stage(Board))
        Assert.Equal("Play two cards", Board.LabelTurnInfo.Text)
        ClickHandCard(Board, "GreyAugsburg")
        ClickOn(Board.PanelCardSelector2)
        Assert.Equal("Play one card", Board.LabelTurnInfo.Text)
        ClickHandCard(Board, "GreyKempten")
        ' Both cards go to the Augsburg end of the route, each extending the previous one.
        ClickOn(Board.PanelCardSelector2)
        Assert.Equal("GreenUlm,GreyAugsburg,GreyKempten", Names(Seat(Board, 0, 2).Tag))
        Assert.Equal("Score", Stage(Board))
        ' The assistants stay hidden for the rest of the turn once one has been used.
        Assert.Equal("", AssistantsShown(Board))
    End Sub

    <Fact>
    Public Sub EachHumanPlayerSeesAndPlaysTheirOwnHandAndRoute()
        Dim Board As Form1 = OpenBoard()
        NewGame(Board, {"Human", "Human", "Computer", "Computer"}, {"First", "Second", "None", "None"})
        DrawTwoAndPlay(Board, "GreenUlm", "GreyAugsburg", "GreenUlm", Board.PanelCardSelector1)
        ' After Anna's turn ends, the board switches to Bella and shows an empty hand panel until
        ' she draws.
        Assert.Equal("Bella's turn", Board.LabelTurnName.Text)
        Assert.Equal(0, Board.PanelHandCards.Controls.Count)

        DrawTwoAndPlay(Board, "RedLinz", "GreyKempten", "GreyKempten", Board.PanelCardSelector1)

        Assert.Equal("GreyKempten", Names(Seat(Board, 1, 2).Tag))
        Assert.Equal("RedLinz", Names(Seat(Board, 1, 1).Tag))
        Assert.Equal("Anna's turn", Board.LabelTurnName.Text)
        Assert.Equal("GreyAugsburg", Names(From Picture As Control In Board.PanelHandCards.Controls Select Picture.Tag))
        ' With Anna's turn back, the hand and played-card panels show her cards again, not
        ' Bella's.
        Assert.Equal("GreenUlm", Names(From Picture As Control In Board.PanelPlayedCards.Controls Select Picture.Tag))
    End Sub

    <Fact>
    Public Sub WainwrightCountsTheRouteTwoCardsLongerWhenTheCoachIsUpgraded()
        Dim Board As Form1 = AnnaAgainstBella()
        ' The coach is preset to 3 so that Wainwright has a coach to upgrade.
        Seat(Board, 0, 3).Text = "3"
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        Take(Board, "GreyMunchen")
        ' Wainwright is offered after a single draw.
        Assert.True(Board.ButtonWainwright.Visible)

        Board.ButtonWainwright.PerformClick()
        ClickHandCard(Board, "GreyMunchen")
        ClickOn(Board.PanelCardSelector2)
        ' With Wainwright used, only Score is offered and the route cannot be continued.
        Assert.Equal("Score your route", Board.LabelTurnInfo.Text)
        Assert.True(Board.ButtonScore.Visible)
        Assert.False(Board.ButtonEndTurn.Visible)
        Board.ButtonScore.PerformClick()

        ' A three-card route counted as five, with the coach already at 3, is expected to raise
        ' the coach to 4.
        Assert.Equal("4", Seat(Board, 0, 3).Text)
        Assert.Contains("Anna received coach: 4", Board.LabelLog.Text)
    End Sub

    <Fact>
    Public Sub ArrowsShowOnlyAtTheRouteEndsTheCardLinksToAndPutItThere()
        Dim Board As Form1 = AnnaAgainstBella()
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        Take(Board, "GreyMunchen")
        Take(Board, "GreenSigmaringen")

        ClickHandCard(Board, "GreyMunchen")
        Assert.False(Board.PanelCardSelector1.Visible)
        ' Munchen is only offered at the Augsburg end, through selector 2.
        Assert.True(Board.PanelCardSelector2.Visible)
        ClickHandCard(Board, "GreenSigmaringen")
        Assert.True(Board.PanelCardSelector1.Visible)
        ' Sigmaringen is only offered at the Ulm end, through selector 1, and selecting it
        ' replaces the previous selection's arrows.
        Assert.False(Board.PanelCardSelector2.Visible)
        ClickOn(Board.PanelCardSelector1)

        ' Selector 1 is the front of the route, so the card goes before Ulm.
        Assert.Equal("GreenSigmaringen,GreenUlm,GreyAugsburg", Names(Seat(Board, 0, 2).Tag))
        Assert.Equal("GreyMunchen", Names(Seat(Board, 0, 1).Tag))
        Assert.Equal("Score", Stage(Board))
    End Sub

    <Fact>
    Public Sub DiscardEmptiesTheRouteIntoTheDiscardPileAndAnyCardStartsANewOne()
        Dim Board As Form1 = AnnaAgainstBella()
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        Take(Board, "RedLinz")
        Take(Board, "RedPilsen")

        ' Discarding is allowed while playing and appends the route to the discard pile in route
        ' order.
        Board.ButtonDiscard.PerformClick()

        Dim Discarded As Array = Read(Board, "DiscardPile")
        Assert.Equal("GreenUlm,GreyAugsburg", Names(Discarded.Cast(Of Object)().Skip(Discarded.Length - 2)))
        Assert.Equal(0, Seat(Board, 0, 2).Tag.Length)
        Assert.Equal("Play", Stage(Board))
        ClickHandCard(Board, "RedLinz")
        ' With the route empty, the first arrow is offered for the new card.
        Assert.True(Board.PanelCardSelector1.Visible)
        ClickOn(Board.PanelCardSelector1)
        Assert.Equal("RedLinz", Names(Seat(Board, 0, 2).Tag))
    End Sub

    <Fact>
    Public Sub ScoringARouteOfFiveRaisesTheCoachAndTakesALengthChip()
        Dim Board As Form1 = AnnaAgainstBella()
        Seat(Board, 0, 2).Tag = Cards("GreenSigmaringen", "GreenUlm", "GreyAugsburg", "GreyMunchen")
        ' Four route cards plus Salzburg played at the back make a route of five.
        DrawTwoAndPlay(Board, "RedSalzburg", "RedPilsen", "RedSalzburg", Board.PanelCardSelector2)
        Assert.Equal("Score route or continue", Board.LabelTurnInfo.Text)
        Assert.True(Board.ButtonScore.Visible AndAlso Board.ButtonEndTurn.Visible)

        Board.ButtonScore.PerformClick()

        Assert.Equal("3", Seat(Board, 0, 3).Text)
        ' 4 matches coach 3 at 2 points plus the Route5 chip's 2.
        Assert.Equal("4", Seat(Board, 0, 5).Text)
        Assert.Contains("Anna received coach: 3", Board.LabelLog.Text)
        Assert.Contains("Anna received bonus chip: Route5(2)", Board.LabelLog.Text)
        Assert.Equal(0, Seat(Board, 0, 2).Tag.Length)
        Assert.Equal("Place", Stage(Board))
        ' One city is selected for placing for each of the five scored cards.
        Assert.Equal(5, CType(Read(Board, "CitiesSelectedForPlacing"), Boolean()).Count(Function(Selected) Selected))
    End Sub

    <Fact>
    Public Sub ContinueKeepsTheRouteUnscoredAndEndsTheTurn()
        Dim Board As Form1 = AnnaAgainstBella()
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        DrawTwoAndPlay(Board, "GreyMunchen", "RedPilsen", "GreyMunchen", Board.PanelCardSelector2)

        ' Bella's turn runs inside this click, so the checks see the turn back at Anna's draw.
        Board.ButtonEndTurn.PerformClick()

        Assert.Equal("GreenUlm,GreyAugsburg,GreyMunchen", Names(Seat(Board, 0, 2).Tag))
        Assert.Equal("0", Seat(Board, 0, 3).Text)
        Assert.Equal(0, CInt(Read(Board, "PlayerTurn")))
        Assert.Equal("Draw", Stage(Board))
    End Sub

    <Fact>
    Public Sub AfterScoringAHandOverThreeIsCutToThreeByClickingCards()
        Dim Board As Form1 = AnnaAgainstBella()
        ' Deal resets CardsDrawn after each card, so the turn's two draws are still to come.
        Deal(Board, "RedLinz", "RedPilsen", "RedBudweis", "BlueBasel", "BlueZurich")
        Seat(Board, 0, 2).Tag = Cards("GreenUlm", "GreyAugsburg")
        DrawTwoAndPlay(Board, "GreyMunchen", "DarkGreyLodz", "GreyMunchen", Board.PanelCardSelector2)
        Board.ButtonScore.PerformClick()

        Assert.Equal("Discard", Stage(Board))
        ' Five dealt cards, plus two drawn, minus one played, leave six, so three must go to keep
        ' three.
        Assert.Equal("Discard 3 cards", Board.LabelTurnInfo.Text)
        ClickHandCard(Board, "RedLinz")
        Assert.Equal("Discard 2 cards", Board.LabelTurnInfo.Text)
        ClickHandCard(Board, "BlueBasel")
        Assert.Equal("Discard one card", Board.LabelTurnInfo.Text)
        ClickHandCard(Board, "DarkGreyLodz")

        Assert.Equal("RedPilsen,RedBudweis,BlueZurich", Names(Seat(Board, 0, 1).Tag))
        Assert.Equal(3, Board.PanelHandCards.Controls.Count)
        Dim Discarded As Array = Read(Board, "DiscardPile")
        ' Discarded cards are appended in the order they were clicked.
        Assert.Equal("RedLinz,BlueBasel,DarkGreyLodz", Names(Discarded.Cast(Of Object)().Skip(Discarded.Length - 3)))
        Assert.Equal("Place", Stage(Board))
    End Sub

    <Fact>
    Public Sub DoneIsEnabledForOneGroupOrAllDifferentGroupsAndPlacesTheHousesWithTheirChips()
        Dim Board As Form1 = AnnaAgainstBella()
        For Each Town As String In {"RedBudweis", "RedLinz", "PurpleCarlsruhe", "GreyAugsburg", "GreenSigmaringen", "GreenUlm", "DarkGreyLodz", "BlueInnsbruck"}
            ' Houses placed on these eight towns through the form's own method are expected to
            ' leave the label at 12.
            Run(Board, "AddMeeple", Card(Town))
        Next
        Assert.Equal("12", Seat(Board, 0, 4).Text)
        ' Only two houses are left for the placing that follows.
        Seat(Board, 0, 4).Text = "2"
        Seat(Board, 0, 2).Tag = Cards("GreyKempten", "BlueZurich")
        DrawTwoAndPlay(Board, "BlueBasel", "RedPilsen", "BlueBasel", Board.PanelCardSelector2)
        Board.ButtonScore.PerformClick()

        Dim Kempten As Control = Board.PanelCities.Controls(CInt(Card("GreyKempten")))
        Dim Basel As Control = Board.PanelCities.Controls(CInt(Card("BlueBasel")))
        Assert.Equal("Place route markers", Board.LabelTurnInfo.Text)
        Assert.False(Board.ButtonDonePlacing.Enabled)
        ' A second click on the same city deselects it, so Done follows each toggle.
        ClickOn(Basel)
        Assert.True(Board.ButtonDonePlacing.Enabled)
        ClickOn(Basel)
        Assert.False(Board.ButtonDonePlacing.Enabled)
        ClickOn(Kempten)
        Assert.True(Board.ButtonDonePlacing.Enabled)
        Seat(Board, 0, 4).Text = "1"
        ' With one house left, the same two clicks on Basel leave Done disabled.
        ClickOn(Basel)
        ClickOn(Basel)
        Assert.False(Board.ButtonDonePlacing.Enabled)
        Seat(Board, 0, 4).Text = "2"
        ' The house count is restored to 2 and Basel is toggled again before Done is pressed.
        ClickOn(Basel)
        ClickOn(Basel)

        Board.ButtonDonePlacing.PerformClick()

        Assert.Equal("0", Seat(Board, 0, 4).Text)
        ' Placing the houses is expected to award these three chips, in this order.
        Assert.Equal("EachProvince,EndGame,Blue", Names(From Chip As Object In CType(Seat(Board, 0, 5).Tag, IEnumerable).Cast(Of Object)() Select Chip.type))
        Assert.Equal("12", Seat(Board, 0, 5).Text)
        ' Kempten is expected to end without a background image.
        Assert.Null(Kempten.BackgroundImage)
        ' Anna has placed her last house, so Bella's turn closes the round and the game.
        Assert.Equal("Finish", Stage(Board))
    End Sub

    <Fact>
    Public Sub PointsPanelShowsAPlayersChipsAndItsXClosesIt()
        Dim Board As Form1 = AnnaAgainstBella()
        For Each Town As String In {"BlueBasel", "BlueZurich", "BlueInnsbruck"}
            ' Anna gets houses on three Blue towns, so her points panel lists one entry.
            Run(Board, "AddMeeple", Card(Town))
        Next

        ' Clicking a player's points label opens that player's panel on the map.
        ClickOn(Board.LabelPlayerPoints1)

        Dim PointsPanel As Panel = CType(Read(Board, "ScorePanels"), Panel())(0)
        Assert.Same(Board.Map1, PointsPanel.Parent)
        Assert.Equal(1, PointsPanel.Controls(0).Controls.Count)
        ' The panel's second child is its X button, which detaches the panel and clears its slot
        ' in ScorePanels.
        ClickOn(PointsPanel.Controls(1))
        Assert.Null(PointsPanel.Parent)
        Assert.Null(CType(Read(Board, "ScorePanels"), Panel())(0))
    End Sub

    <Fact>
    Public Sub NewGameAndClosingAskFirstAndNoKeepsTheGame()
        Dim Board As Form1 = AnnaAgainstBella()
        Take(Board, "RedLinz")

        ' The timer is armed before each call, because each call blocks in the message box's modal
        ' loop until the box is answered.
        AnswerMessageBox("No")
        Board.NewToolStripMenuItem.PerformClick()
        AnswerMessageBox("No")
        Board.Close()

        ' Answering No to Close keeps the window open and the game as it was.
        Assert.False(Board.IsDisposed)
        Assert.True(CBool(Read(Board, "GameStarted")))
        Assert.Equal("RedLinz", Names(Seat(Board, 0, 1).Tag))
        Assert.Equal("Select one card", Board.LabelTurnInfo.Text)
    End Sub

End Class
