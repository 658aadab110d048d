''' <summary>
''' Computer players play their own turns, a game of computers reaches its end, and the deck may run
''' dry.
''' </summary>
<Collection("Board")>
Public Class ComputerTests

    ''' <summary>
    ''' Maps a coach level, as shown in a seat's coach label, to its points. A level missing from
    ''' the table, such as "0", counts nothing in the score check below.
    ''' </summary>
    Private Shared ReadOnly CoachPoints As New Dictionary(Of String, Integer) From {{"3", 2}, {"4", 3}, {"5", 5}, {"6", 7}, {"7", 10}}

    <Fact>
    Public Sub ComputerTurnDrawsPlaysOntoItsRouteAndHandsTheTurnOn()
        Dim Board As Form1 = AnnaAgainstBella()
        ' Bella's hand-count label is set by hand to match the single Ulm card put in her hand,
        ' because setting the Tag does not change the label.
        Seat(Board, 1, 1).Text = "1"
        Seat(Board, 1, 1).Tag = Cards("GreenUlm")
        Seat(Board, 1, 2).Tag = Cards("GreenUlm")
        Take(Board, "RedLinz")
        Take(Board, "RedPilsen")
        ' Every face-up slot shows Augsburg, so whichever slot Bella takes, she gets an Augsburg.
        LayFaceUp(Board, "GreyAugsburg")

        ClickHandCard(Board, "RedLinz")
        ' Anna's play ends her turn, and Bella's whole computer turn runs inside this click, so
        ' the checks below already see its result.
        ClickOn(Board.PanelCardSelector1)

        ' Bella took an Augsburg card and played it onto her Ulm, though she also holds an Ulm that
        ' is already on her route.
        Assert.Equal("GreyAugsburg,GreenUlm", Names(Seat(Board, 1, 2).Tag))
        ' Bella had one card, drew two and played one: 1 + 2 - 1 = 2.
        Assert.Equal("2", Seat(Board, 1, 1).Text)
        Assert.Equal(0, CInt(Read(Board, "PlayerTurn")))
        Assert.Equal("Draw", Stage(Board))
    End Sub

    <Fact>
    Public Sub GameOfFourComputersRunsToGameOverWithHousesLeftTakenOffTheScores()
        Dim Board As Form1 = OpenBoard()

        ' The game runs from start to Game Over inside this call, because no seat waits for a
        ' human.
        NewGame(Board, {"Computer", "Computer", "Computer", "Computer"}, {"First", "Second", "Third", "Fourth"})

        Assert.Equal("Finish", Stage(Board))
        Assert.Equal("Game Over", Board.LabelTurnInfo.Text)
        Assert.False(CBool(Read(Board, "GameStarted")))
        Assert.True(Enumerable.Range(0, 4).Any(Function(Player) Seat(Board, Player, 3).Text = "7" OrElse Seat(Board, Player, 4).Text = "0"))
        For Player As Integer = 0 To 3
            ' Expected score is coach points plus every chip's points minus houses left. For
            ' example, coach "5" (5 points) with chips worth 4 and 2 and one house left must show
            ' 10.
            Dim Points As Integer = If(CoachPoints.ContainsKey(Seat(Board, Player, 3).Text), CoachPoints(Seat(Board, Player, 3).Text), 0)
            For Each Chip As Object In Seat(Board, Player, 5).Tag
                Points += CInt(Chip.points)
            Next
            Assert.Equal(Points - CInt(Seat(Board, Player, 4).Text), CInt(Seat(Board, Player, 5).Text))
            Assert.Contains(Seat(Board, Player, 0).Text & " received coach: 3", Board.LabelLog.Text)
        Next
    End Sub

    <Fact>
    Public Sub GameEndingOnAComputersScoringTurnReachesGameOverWithoutAnErrorForTheHuman()
        Dim Board As Form1 = AnnaAgainstBella()
        Seat(Board, 0, 4).Text = "0"
        ' Bella's route is already three cards long, and Anna has no houses left, so Bella's
        ' scoring turn closes the game.
        Seat(Board, 1, 2).Tag = Cards("GreenUlm", "GreyAugsburg", "GreyMunchen")
        Take(Board, "RedLinz")
        Take(Board, "RedPilsen")
        LayFaceUp(Board, "GreyKempten")

        ClickHandCard(Board, "RedLinz")
        ClickOn(Board.PanelCardSelector1)

        Assert.Contains("Bella received coach: 3", Board.LabelLog.Text)
        Assert.Equal("Finish", Stage(Board))
        Assert.Equal("Game Over", Board.LabelTurnInfo.Text)
    End Sub

    <Fact>
    Public Sub TakingAFaceUpCardWithNoCardLeftLeavesItsSlotBlank()
        Dim Board As Form1 = AnnaAgainstBella()
        DirectCast(Read(Board, "DrawPile"), Queue).Clear()
        ' With the deck empty and the discard pile an empty array, no card can refill the slot
        ' that is taken.
        Write(Board, "DiscardPile", Cards())

        Take(Board, "GreyMunchen")

        Assert.Equal("GreyMunchen", Names(Seat(Board, 0, 1).Tag))
        Assert.Equal("None", Board.PictureBoxDraw1.Tag.ToString)
        Assert.Null(Board.PictureBoxDraw1.Image)
        Assert.Equal("Select one card", Board.LabelTurnInfo.Text)
    End Sub

End Class
