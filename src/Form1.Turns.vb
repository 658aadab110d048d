Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Asks before abandoning a running game. It clears GameStarted before showing the options
    ''' dialog, so cancelling that dialog leaves a reset board with no game in progress. Completing
    ''' the dialog deals the cards, seats the players, binds the chip panels and starts the first
    ''' turn.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles NewToolStripMenuItem.Click

        Try
            If (GameStarted AndAlso MessageBox.Show( _
                "Are you sure you want to end the game in progress and start a new game?", _
                "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> _
                Windows.Forms.DialogResult.Yes) Then
                Exit Sub
            End If

            ' GameStarted stays False while the options dialog is open. If the user cancels it,
            ' closing the form afterwards asks for no confirmation.
            If (GameStarted) Then GameStarted = False

            If (IsNothing(options)) Then options = New Options
            If (options.ShowDialog <> Windows.Forms.DialogResult.OK) Then
                Call Initialize()
                Exit Sub
            End If

            ' The setup below runs on the UI thread without repainting, so these labels are
            ' refreshed by hand to show the wait message first.
            LabelTurnInfo.Text = "please wait..."
            LabelTurnName.Text = ""
            LabelTurnInfo.Refresh()
            LabelTurnName.Refresh()

            Call Initialize()
            GameStarted = True

            ' The draw pile has to be filled before DrawNewCards can take cards from it.
            Call FillDrawPile()
            Call DrawNewCards()

            ' Seats must be assigned before NextTurn, because turn order skips any seat whose name
            ' label Tag is Nothing.
            Call DeterminePlayerOrder()

            ' Each chip panel's Tag holds the ChipsIndex it shows, so one handler can work out
            ' which chip a panel belongs to.
            PanelBlue.Tag = ChipsIndex.Blue
            PanelPurple.Tag = ChipsIndex.Purple
            PanelGreen.Tag = ChipsIndex.Green
            PanelRed.Tag = ChipsIndex.Red
            PanelGrey.Tag = ChipsIndex.Grey
            PanelFirstOut.Tag = ChipsIndex.EndGame
            PanelRoute5.Tag = ChipsIndex.Route5
            PanelRoute6.Tag = ChipsIndex.Route6
            PanelRoute7.Tag = ChipsIndex.Route7
            PanelEachProvince.Tag = ChipsIndex.EachProvince

            LabelPlayerPoints1.Enabled = True
            LabelPlayerPoints2.Enabled = True
            LabelPlayerPoints3.Enabled = True
            LabelPlayerPoints4.Enabled = True

            Call UpdateChipImages()

            ' PlayerTurn starts below seat 0 here (it is reset by Initialize), so the increment in
            ' NextTurn lands on the first occupied seat.
            Call NextTurn()
        Catch ex As Exception
            ' A game that could not be set up is not in progress, and the user is told why.
            GameStarted = False
            MessageBox.Show(ex.Message, "New game", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs when the turn counter wraps past seat 3. Play restarts at seat 0 unless some seat has
    ''' its coach level at "7" or its houses left at "0", which sets -1 and ends the game after the full
    ''' round.
    ''' </summary>
    Private Sub NextRound()
        Dim seat As Integer

        m_PlayerTurn = 0

        ' All four seats are checked, including empty ones. InitializeSeat never runs for an empty
        ' seat, so its labels keep whatever text they already had.
        For seat = 0 To 3
            If (PanelPlayers.Controls(seat).Controls(PlayerInfo.Coach).Text = "7" OrElse _
                PanelPlayers.Controls(seat).Controls(PlayerInfo.Houses).Text = "0") Then
                m_PlayerTurn = -1
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Setting this property moves the turn to the next occupied seat. It wraps through NextRound
    ''' after seat 3, and -1 means the game is over.
    ''' </summary>
    Private Property PlayerTurn() As Integer
        Get
            Return m_PlayerTurn
        End Get
        Set(ByVal value As Integer)
            m_PlayerTurn = value
            ' -1 is the finished state. Stopping here keeps the occupied-seat search from indexing
            ' seat -1.
            If (PlayerTurn = -1) Then Exit Property
            If (m_PlayerTurn > 3) Then
                Call NextRound()
            End If

            ' Skips seats with no player. For example, with seats 0 and 2 filled, moving from 0 to
            ' 1 finds an empty Tag and goes on to 2. Moving from 2 gives 3, then 4, which wraps to
            ' 0. The loop stops once NextRound returns -1.
            While (m_PlayerTurn > -1 AndAlso IsNothing(PanelPlayers.Controls(m_PlayerTurn).Controls(PlayerInfo.Name).Tag))
                m_PlayerTurn += 1
                If (m_PlayerTurn > 3) Then Call NextRound()
            End While
        End Set
    End Property
    ''' <summary>
    ''' Starts the next player's turn. It resets the per-turn counters, advances PlayerTurn, builds
    ''' the turn label and shows a human's hand, route and assistance buttons. Stage is set to
    ''' Draw, or to Finish when the game has ended.
    ''' </summary>
    Private Sub NextTurn()
        Me.Cursor = Cursors.WaitCursor

        Try
            ' These counters and AssistanceUsed drive the stage logic in UpdateGameInfo. They must
            ' be zero before the new player acts.
            CardsPlayed = 0
            CardsDrawn = 0
            AssistanceUsed = False

            PlayerTurn += 1

            ReDim CitiesAvailableForSelection(-1)
            ReDim CitiesSelectedForPlacing(-1)

            If (PlayerTurn = -1) Then
                Stage = TurnStage.Finish
                LabelTurnName.Text = ""
                Exit Sub
            End If

            If (PlayerTurn <> -1) Then
                ' Builds a possessive from the player's name. A name already ending in 's or s' is
                ' used as is, "Boss" becomes "Boss' turn" and "Red" becomes "Red's turn".
                If (PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text.ToLower.EndsWith("'s") OrElse _
                    PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text.ToLower.EndsWith("s'")) Then
                    LabelTurnName.Text = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text & " turn"
                ElseIf (PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text.ToLower.EndsWith("s")) Then
                    LabelTurnName.Text = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text & "' turn"
                Else
                    LabelTurnName.Text = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text & "'s turn"
                End If
                LabelTurnName.Refresh()

                ' Computer players get no assistance buttons. Their moves come from the automated
                ' routines called in UpdateGameInfo.
                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Human) Then
                    ' The hand and route panels show this player's own cards.
                    ClearAndDispose(PanelHandCards)
                    For Each card As CardsIndex In PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag
                        AddHandPicture(card)
                    Next
                    Call UpdatePlayedCards()
                    PanelAssistanceButtons.Controls(AssistanceType.Postmaster).Visible = True
                    ' Postmaster is selected by default, so a human who never picks an assistance
                    ' still draws under the Postmaster rule.
                    Call SelectAssistance(AssistanceType.Postmaster)
                    ' The Bailiff and Coachman buttons are shown only when the player
                    ' holds at least one card.
                    If CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Text) > 0 Then
                        PanelAssistanceButtons.Controls(AssistanceType.Coachman).Visible = True
                        PanelAssistanceButtons.Controls(AssistanceType.Bailiff).Visible = True
                    End If
                End If
            End If

            Stage = TurnStage.Draw

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Fills the four PlayerOptions slots in two passes. Players with a fixed seat are placed
    ''' first. Players who chose Random then take a random seat from those still free.
    ''' </summary>
    Private Sub DeterminePlayerOrder()
        Dim num, num2 As Integer

        ' The outer loop is the seat and the inner loop is the player. Each seat is cleared and
        ' then taken by any player whose chosen Seat equals that seat number.
        For num2 = 0 To 3
            PlayerOptions(num2) = Nothing
            PlayerOptions(num2).Seat = Options.SeatNumber.None
            For num = 0 To 3
                If (options.Item(num).Seat = num2) Then
                    Call Me.InitializeSeat(num2, options.Item(num).Name)
                    PlayerOptions(num2).Name = options.Item(num).Name
                    PlayerOptions(num2).Seat = options.Item(num).Seat
                    PlayerOptions(num2).Type = options.Item(num).Type
                End If
            Next
        Next

        ' Collects every seat whose name label Tag is still Nothing, meaning InitializeSeat has
        ' not claimed it. Random players draw only from these seats.
        Dim tmpSeats() As Integer = {}
        For num2 = 0 To PanelPlayers.Controls.Count - 1
            If IsNothing(PanelPlayers.Controls(num2).Controls(PlayerInfo.Name).Tag) Then
                Dim tmp As Integer = tmpSeats.Length
                ReDim Preserve tmpSeats(tmp)
                tmpSeats(tmp) = num2
            End If
        Next

        Randomize()

        For num2 = 0 To 3
            If (options.Item(num2).Seat = Options.SeatNumber.Random) Then
                ' Picks an index into the free-seat list. For example, free seats {1, 3} and Rnd
                ' 0.7 give Int(1.4) = 1, which is seat 3. Shifting left and shrinking the list
                ' then leaves {1}, so two random players never share a seat.
                Dim randomSeat As Integer = Int(Rnd() * tmpSeats.Length)
                Call Me.InitializeSeat(tmpSeats(randomSeat), options.Item(num2).Name)
                PlayerOptions(tmpSeats(randomSeat)).Name = options.Item(num2).Name
                PlayerOptions(tmpSeats(randomSeat)).Seat = tmpSeats(randomSeat)
                PlayerOptions(tmpSeats(randomSeat)).Type = options.Item(num2).Type

                For num = randomSeat To tmpSeats.Length - 2
                    tmpSeats(num) = tmpSeats(num + 1)
                Next
                ReDim Preserve tmpSeats(tmpSeats.Length - 2)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets one seat's panel. The Tag on the name label marks the seat as occupied. The hand
    ''' label counts cards in "0" and keeps the card array in its Tag. The Cities child holds the played
    ''' route array. The Coach, Houses and Points labels get the starting values "0", "20" and
    ''' "0", and the Points label gets an empty Chip array.
    ''' </summary>
    Private Sub InitializeSeat(ByVal seat As Integer, ByVal playerName As String)
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Name).Text = playerName
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Name).Tag = seat
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Hand).Text = "0"
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Hand).Tag = New CardsIndex() {}
        ClearAndDispose(PanelPlayers.Controls(seat).Controls(PlayerInfo.Cities))
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Cities).Tag = New CardsIndex() {}
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Coach).Text = "0"
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Houses).Text = "20"
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Points).Text = "0"
        PanelPlayers.Controls(seat).Controls(PlayerInfo.Points).Tag = New Chip() {}
        PanelPlayers.Controls(seat).Refresh()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) _
                                            Handles ExitToolStripMenuItem.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Closing during a game asks for confirmation. Any answer but Yes cancels the close.
    ''' </summary>
    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
            Handles Me.Closing

        If (GameStarted AndAlso MessageBox.Show( _
                "Are you sure you want to end the game in progress?", _
                "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> _
                Windows.Forms.DialogResult.Yes) Then
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    Private Sub ButtonAssistance_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) _
                                       Handles ButtonPostmaster.Click, ButtonWainwright.Click, _
                                            ButtonCoachman.Click, ButtonBailiff.Click

        ' Each assistance button's Tag holds its AssistanceType, so this one handler serves all
        ' four buttons.
        Call SelectAssistance(CType(CType(sender, Control).Tag, AssistanceType))
        Call UpdateGameInfo()
    End Sub
    ''' <summary>
    ''' Highlights the button whose Tag matches the given type and records it in AssistanceSelected.
    ''' The chosen assistance may then move the stage: Postmaster goes back to drawing while fewer
    ''' than two cards are drawn, and Coachman goes to playing after exactly one draw while fewer
    ''' than two cards are played. Bailiff is used up at once and the face-up cards are replaced.
    ''' Wainright only changes scoring.
    ''' </summary>
    Private Sub SelectAssistance(ByVal type As Form1.AssistanceType)
        Dim actionType As AssistanceType

        ' The enum is cast to the button index from 0 to 3. This relies on AssistanceType values
        ' matching the order of the controls in PanelAssistanceButtons.
        For actionType = AssistanceType.Postmaster To AssistanceType.Wainright
            PanelAssistanceButtons.Controls(actionType).BackColor = Color.Transparent
            If PanelAssistanceButtons.Controls(actionType).Tag = type Then
                PanelAssistanceButtons.Controls(actionType).BackColor = Color.LimeGreen
                AssistanceSelected = actionType
            End If
        Next

        If AssistanceSelected = AssistanceType.Postmaster AndAlso CardsDrawn < 2 _
                AndAlso Stage <> Form1.TurnStage.Draw Then
            Stage = Form1.TurnStage.Draw
        ElseIf AssistanceSelected = AssistanceType.Coachman AndAlso CardsDrawn = 1 _
                AndAlso CardsPlayed < 2 AndAlso Stage <> Form1.TurnStage.Play Then
            Stage = Form1.TurnStage.Play
        ElseIf AssistanceSelected = AssistanceType.Bailiff Then
            Call UsedAssistance()
            Call DrawNewCards()
        End If
    End Sub
    ''' <summary>
    ''' Marks the turn's one assistance as spent and hides all four buttons, so no second assistance
    ''' can be chosen this turn.
    ''' </summary>
    Private Sub UsedAssistance()
        AssistanceUsed = True

        Dim actionType As AssistanceType
        For actionType = AssistanceType.Postmaster To AssistanceType.Wainright
            PanelAssistanceButtons.Controls(actionType).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Main turn state machine, called after every player action. It checks the counters for the
    ''' current Stage, either advances Stage and returns True, or updates the prompt. For a computer
    ''' player it starts the matching automated routine. When it only updates the prompt it returns
    ''' the default False.
    ''' </summary>
    Private Function UpdateGameInfo() As Boolean
        Dim maxHand, coach, nonePlayed As Integer
        Dim cards As CardsIndex()
        Dim playedCards As CardsIndex() = New CardsIndex() {}

        ' The hand limit used here is at least 3 and always one more than the coach level.
        ' For example, coach level 5 gives a limit of 6.
        maxHand = 3
        nonePlayed = 0
        coach = 0
        cards = New CardsIndex() {}

        ' Until a card has been played this turn, the route counts one card longer, as if the
        ' coming play had already been made.
        If CardsPlayed = 0 Then nonePlayed = 1
        If (PlayerTurn > -1) Then
            playedCards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
            coach = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text
            cards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag
        End If
        If (coach >= maxHand) Then maxHand = coach + 1


        ' Wainright is offered only while no assistance is used. The counted route length L must
        ' be at least 3, at least limit minus 2 and below the limit, and the limit must be at most
        ' 7. For example, coach level 3 gives a limit of 4, and 2 played cards with none yet
        ' this turn give L = 3, so the button shows.
        ButtonWainwright.Visible = Not (AssistanceUsed) AndAlso (playedCards.Length + nonePlayed >= maxHand - 2) AndAlso _
            playedCards.Length + nonePlayed < maxHand AndAlso (playedCards.Length + nonePlayed >= 3) AndAlso _
            maxHand <= 7

        Select Case Stage

            Case Form1.TurnStage.Start
                LabelTurnName.Text = ""
                LabelTurnInfo.Text = "No Game"

            Case Form1.TurnStage.Draw
                ' Postmaster allows two draws and uses up the assistance on the second. Without
                ' it, one draw ends the Draw stage.
                If AssistanceSelected = AssistanceType.Postmaster Then
                    If CardsDrawn = 2 Then
                        Call UsedAssistance()
                        Stage += 1
                        Return True
                    ElseIf CardsDrawn = 1 Then
                        LabelTurnInfo.Text = "Select one card"
                    ElseIf CardsDrawn = 0 Then
                        LabelTurnInfo.Text = "Select two cards"
                    End If
                ElseIf CardsDrawn = 1 Then
                    Stage += 1
                    Return True
                ElseIf CardsDrawn = 0 Then
                    LabelTurnInfo.Text = "Select one card"
                End If

                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer) Then
                    Call SelectCardAutomated()
                End If

            Case Form1.TurnStage.Play
                ' Coachman allows two plays and is used up on the second. Otherwise one play ends
                ' the Play stage.
                If AssistanceSelected = AssistanceType.Coachman Then
                    If CardsPlayed = 2 Then
                        Call UsedAssistance()
                        Stage += 1
                        Return True
                    ElseIf CardsPlayed = 1 Then
                        LabelTurnInfo.Text = "Play one card"
                    ElseIf CardsPlayed = 0 Then
                        LabelTurnInfo.Text = "Play two cards"
                    End If
                ElseIf CardsPlayed = 1 Then
                    Stage += 1
                    Return True
                ElseIf CardsPlayed = 0 Then
                    LabelTurnInfo.Text = "Play one card"
                End If

                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer) Then
                    Call PlayCardsAutomated()
                End If

            Case Form1.TurnStage.Score
                ' A route shorter than 3 cards cannot be scored, so Stage moves two values ahead
                ' and passes over the stage right after Score.
                If playedCards.Length < 3 Then
                    Stage += 2
                    Return True
                ElseIf (AssistanceSelected = AssistanceType.Wainright) Then
                    LabelTurnInfo.Text = "Score your route"
                    ButtonEndTurn.Visible = False
                Else
                    LabelTurnInfo.Text = "Score route or continue"
                End If

                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer) Then
                    Call ScoreRouteAutomated()
                End If

            Case Form1.TurnStage.Discard
                ' The hand limit is 3. Four cards ask for one discard and five ask for 5 - 3 = 2.
                ' Three or fewer cards move to the next stage with no discard.
                If cards.Length = 4 Then
                    LabelTurnInfo.Text = "Discard one card"
                ElseIf cards.Length > 4 Then
                    LabelTurnInfo.Text = "Discard " & cards.Length - 3 & " cards"
                Else
                    Stage += 1
                    Return True
                End If

                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer) Then
                    Call DiscardCardAutomated()
                End If

            Case Form1.TurnStage.Place
                ' Route markers are placed only when scoring left cities to choose from. Otherwise
                ' the turn ends here.
                If (CitiesAvailableForSelection.Length > 0) Then
                    Call SetupMeeplePlacing()
                    LabelTurnInfo.Text = "Place route markers"
                Else
                    Call NextTurn()
                    Return True
                End If

                If (PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer) Then
                    Call PlaceHousesAutomated()
                End If

            Case Form1.TurnStage.Finish
                LabelTurnName.Text = ""
                LabelTurnInfo.Text = "Game Over"
                GameStarted = False

            Case Else
                Call NextTurn()
                Return True
        End Select

        LabelTurnInfo.Refresh()
    End Function
    ''' <summary>
    ''' Hides both route selectors and repaints every hand card, which wipes the marker dot drawn
    ''' earlier straight onto a card's window. It then records the clicked card and acts on it for
    ''' the current stage.
    ''' </summary>
    Private Sub PictureBoxHand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim num As Integer

        PanelCardSelector2.BringToFront()
        PanelCardSelector1.BringToFront()
        PanelCardSelector2.Visible = False
        PanelCardSelector1.Visible = False

        For num = 0 To PanelHandCards.Controls.Count - 1
            PanelHandCards.Controls(num).Refresh()
        Next

        SelectedCard = CType(CType(sender, Control).Tag, CardsIndex)

        ' A card control whose Tag is None is not a selectable card, so nothing happens.
        If SelectedCard = CardsIndex.None Then Exit Sub

        Call Me.SelectHandCard(SelectedCard)

        ' In the Discard stage the card has already left the hand by this point, so no marker is
        ' drawn. Otherwise an ivory dot is painted at the card's centre. It lasts only until the
        ' card is next repainted.
        If Stage <> Form1.TurnStage.Discard Then
            Dim graphic As Graphics
            Dim offset As Integer

            graphic = Graphics.FromHwnd(CType(sender, Control).Handle)
            offset = CType(sender, Control).Width / 2 - 10
            graphic.FillEllipse(Brushes.Ivory, New Rectangle(offset, offset, 20, 20))
            graphic.Dispose()
        End If
    End Sub
    Private Sub DiscardHandCard(ByVal card As Form1.CardsIndex)
        Call RemoveCardFromHand(card)
        Call DiscardCard(card)

        Call UpdateGameInfo()
    End Sub
    ''' <summary>
    ''' In the Play stage this shows which side of the route the selected card may join. In the
    ''' Discard stage it discards the card at once.
    ''' </summary>
    Private Sub SelectHandCard(ByVal card As Form1.CardsIndex)
        Dim cards As CardsIndex()

        Select Case Stage
            Case Form1.TurnStage.Play
                cards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag

                ' A card already in the route offers no side. A new card offers the left selector
                ' if it links to the first route card, and the right selector if it links to the
                ' last. The selectors sit just outside the played-cards panel.
                If cards.Length > 0 Then
                    Dim inRoute As Boolean = False

                    For n As Integer = 0 To cards.Length - 1
                        If cards(n) = card Then
                            inRoute = True
                            Exit For
                        End If
                    Next

                    If Not inRoute Then
                        PanelCardSelector1.Left = PanelPlayedCards.Left - PanelCardSelector1.Width
                        PanelCardSelector2.Left = PanelPlayedCards.Left + PanelPlayedCards.Width
                        If CardsLink(card, cards(0)) Then PanelCardSelector1.Visible = True
                        If CardsLink(card, cards(cards.Length - 1)) Then PanelCardSelector2.Visible = True
                    End If
                Else
                    ' An empty route accepts any card, so the left selector is placed over the
                    ' empty panel.
                    PanelCardSelector1.Left = PanelPlayedCards.Left
                    PanelCardSelector1.Visible = True
                End If

                Call UpdatePlayedCards()

            Case Form1.TurnStage.Discard
                Call DiscardHandCard(card)
        End Select
    End Sub
    ''' <summary>
    ''' Looks up b in a's entry of the CardLinks table. None on either side, or no match, gives the
    ''' default False.
    ''' </summary>
    Private Function CardsLink(ByVal a As Form1.CardsIndex, ByVal b As Form1.CardsIndex) As Boolean
        If (a = CardsIndex.None OrElse b = CardsIndex.None) Then Return False

        For n As Integer = 0 To CardLinks(a).Length - 1
            If CardLinks(a)(n) = b Then
                Return True
            End If
        Next
    End Function
    ''' <summary>
    ''' Takes one copy of the card out of the current player's hand. It updates the count label and
    ''' the Tag array, and for a human it removes the card picture and closes the gap. The card is
    ''' expected to be in the hand, because the shift below starts at the found position.
    ''' </summary>
    Private Sub RemoveCardFromHand(ByVal card As CardsIndex)
        Dim pos As Integer
        Dim cards As CardsIndex()
        Dim num, num2 As Integer

        If card = CardsIndex.None Then Exit Sub

        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Text = _
            CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Text) - 1
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Refresh()
        cards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag

        pos = -1
        For num = 0 To cards.Length - 1
            If cards(num) = card Then
                pos = num
                Exit For
            End If
        Next

        ' Shifts the later entries left over the removed one, then drops the last slot. For
        ' example, {A, B, C} without B becomes {A, C}.
        For num = pos To cards.Length - 2
            cards(num) = cards(num + 1)
        Next

        ReDim Preserve cards(cards.Length - 2)
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag = cards

        If (PlayerTurn > -1 AndAlso PlayerOptions(PlayerTurn).Type = Options.PlayerType.Human) Then
            For num = 0 To PanelHandCards.Controls.Count - 1
                If PanelHandCards.Controls(num).Tag = card Then
                    ' Pictures after the removed card slide left by one card width, so the hand
                    ' row stays unbroken.
                    For num2 = num + 1 To PanelHandCards.Controls.Count - 1
                        PanelHandCards.Controls(num2).Left -= PanelCardSelector1.Width
                    Next
                    PanelHandCards.Controls.RemoveAt(num)
                    Exit For
                End If
            Next

            PanelHandCards.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Moves the card from the hand onto one end of the route. For example, route {A, B} with C
    ''' played on the Left becomes {C, A, B}, and on the Right it becomes {A, B, C}.
    ''' </summary>
    Private Sub PlayCard(ByVal card As CardsIndex, ByVal side As Form1.Selector)
        Dim num As Integer
        Dim route As CardsIndex()

        RemoveCardFromHand(card)

        route = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
        num = route.Length
        ReDim Preserve route(num)

        Select Case side
            Case Selector.Left
                For n As Integer = route.Length - 2 To 0 Step -1
                    route(n + 1) = route(n)
                Next
                route(0) = card
            Case Selector.Right
                route(num) = card
        End Select

        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag = route

        PanelCardSelector1.Visible = False
        PanelCardSelector2.Visible = False
        ' Once a card is played the Postmaster button is hidden, so the player cannot go back to
        ' drawing.
        ButtonPostmaster.Visible = False
        UpdatePlayedCards()
        UpdateCities()
        ' CardsPlayed is counted before UpdateGameInfo, so the Play stage check sees the card just
        ' played.
        CardsPlayed += 1

        Call UpdateGameInfo()
    End Sub
    Private Sub PanelCardSelector_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) _
                                        Handles PanelCardSelector2.Click, PanelCardSelector1.Click

        If SelectedCard = CardsIndex.None Then Exit Sub

        Call HideButtons()
        Call PlayCard(SelectedCard, CType(CType(sender, Control).Tag, Selector))
    End Sub
    ''' <summary>
    ''' Rebuilds the played-route pictures for a human player only. Each card is one selector-width
    ''' wide, and the panel is centred in PanelBottomLeft.
    ''' </summary>
    Private Sub UpdatePlayedCards()
        Dim cards As CardsIndex()
        Dim num As Integer
        Dim newCard As PictureBox

        If Me.PlayerTurn = -1 Then Exit Sub
        If PlayerOptions(PlayerTurn).Type = Options.PlayerType.Computer Then Exit Sub

        cards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag

        ' Discarding the route is offered only while playing and only when the route holds cards.
        ButtonDiscard.Visible = cards.Length > 0 AndAlso Stage = Form1.TurnStage.Play

        ClearAndDispose(PanelPlayedCards)
        ' An empty route still keeps one card-width of panel, which is where the left selector
        ' goes for the first card.
        PanelPlayedCards.Width = PanelCardSelector1.Width
        For num = 0 To cards.Length - 1
            newCard = New PictureBox
            newCard.Tag = cards(num)
            newCard.Width = PanelCardSelector1.Width
            newCard.Height = PanelPlayedCards.Height
            newCard.Top = 0
            newCard.Left = PanelPlayedCards.Controls.Count * PanelCardSelector1.Width
            newCard.Image = ImageListCards.Images(cards(num))
            PanelPlayedCards.Controls.Add(newCard)
            PanelPlayedCards.Width = PanelPlayedCards.Controls.Count * PanelCardSelector1.Width
        Next
        PanelPlayedCards.Left = (PanelBottomLeft.Width - PanelPlayedCards.Width) / 2
        PanelPlayedCards.Refresh()
    End Sub
    ''' <summary>
    ''' Rebuilds the seat's route-name list as a new panel of 17-pixel-high city name images, one
    ''' per route card in route order.
    ''' </summary>
    Private Sub UpdateCities()
        Dim cards() As CardsIndex
        Dim newPanel As Panel
        Dim newCard As PictureBox

        If (PlayerTurn = -1) Then Exit Sub

        cards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag

        newPanel = New Panel
        newPanel.BackColor = Color.Transparent
        newPanel.AutoSize = False
        newPanel.Location = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Location
        newPanel.Size = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Size
        newPanel.Tag = cards

        For n As Integer = 0 To cards.Length - 1
            newCard = New PictureBox
            newCard.Tag = cards(n)
            newCard.Width = newPanel.Width
            newCard.Height = 17
            newCard.Image = ImageListCitieNames.Images(cards(n))
            newCard.Left = 0
            newCard.Top = newPanel.Controls.Count * 17
            newPanel.Controls.Add(newCard)
        Next

        ' The new panel is put back at child index 2, because every other method reaches the route
        ' through Controls(PlayerInfo.Cities).
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Dispose()
        PanelPlayers.Controls(PlayerTurn).Controls.Add(newPanel)
        PanelPlayers.Controls(PlayerTurn).Controls.SetChildIndex(newPanel, 2)
        newPanel.Refresh()
    End Sub
    ''' <summary>
    ''' Sends every route card to the discard pile and empties the route. It then repaints the
    ''' route, the city list and the hand cards, the last to clear the marker dots.
    ''' </summary>
    Private Sub DiscardPlayedCards()
        For Each card As CardsIndex In PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
            Call DiscardCard(card)
        Next

        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag = New CardsIndex() {}
        Call UpdatePlayedCards()
        Call UpdateCities()

        For n As Integer = 0 To PanelHandCards.Controls.Count - 1
            PanelHandCards.Controls(n).Refresh()
        Next

        PanelCardSelector1.Visible = False
        PanelCardSelector2.Visible = False
    End Sub
    ''' <summary>
    ''' Gives the next free length bonus chip: Route7 for 7 or more cards, Route6 for 6, Route5 for
    ''' 5, and a None chip worth 0 for shorter routes.
    ''' </summary>
    Private Function SelectBonusLengthChip(ByVal length As Integer) As Chip
        Dim num, offset As Integer
        Dim chipType As ChipsIndex = -1
        Dim bonusChip As Chip

        Select Case length
            Case Is >= 7
                chipType = ChipsIndex.Route7
            Case 6
                chipType = ChipsIndex.Route6
            Case 5
                chipType = ChipsIndex.Route5
            Case Else
                bonusChip.type = ChipsIndex.None
                bonusChip.points = 0
                Return bonusChip
        End Select

        ' The image offset is the number of ChipLegend entries in all rows before this chip type,
        ' plus the index of the taken entry. This counts through the chip images as one flat list,
        ' and it relies on ChipsIndex values being ChipLegend row numbers in order.
        offset = 0
        For num = 0 To chipType - 1
            offset += ChipLegend(num).Length
        Next

        For num = 0 To ChipLegend(chipType).Length - 1
            ' -1 marks a chip that is already taken. The first free entry is returned and then
            ' marked as taken.
            If ChipLegend(chipType)(num) > -1 Then
                bonusChip.points = ChipLegend(chipType)(num)
                bonusChip.type = chipType
                bonusChip.imageOffset = offset
                ChipLegend(chipType)(num) = -1
                Return bonusChip
            End If
            offset += 1
        Next

        ' When every chip of this length is gone, the next shorter length is tried. For example, a
        ' 7-card route with no Route7 chips left gets a Route6 chip, then Route5, and finally the
        ' None chip at length 4.
        Return SelectBonusLengthChip(length - 1)
    End Function
    Private Sub HideButtons()
        ButtonDiscard.Visible = False
        ButtonEndTurn.Visible = False
        ButtonScore.Visible = False
        ButtonDonePlacing.Visible = False
    End Sub
    Private Sub ButtonDiscard_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) _
                                    Handles ButtonDiscard.Click

        Call HideButtons()
        Call DiscardPlayedCards()
    End Sub
    Private Sub ButtonScore_Click(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) _
                                  Handles ButtonScore.Click

        Call HideButtons()
        Dim route() As CardsIndex = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
        Call ScoreRoute(route)
    End Sub
    ''' <summary>
    ''' Scores the current player's route. It updates the coach level, handles each route
    ''' city, awards length and end-game chips and then discards the route. Finally Stage moves one
    ''' step on.
    ''' </summary>
    Private Sub ScoreRoute(ByVal route() As CardsIndex)
        Dim coach As Integer = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text
        Dim cities() As CardsIndex = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
        Dim assistanceBonus As Integer = 0

        ' Wainright adds 2 to the route length for this check only. A value of 0 jumps straight to
        ' 3. Otherwise it rises by one when the route plus bonus is longer than the current value.
        ' For example, a value of 4 with a 3-card route and Wainright gives 5 > 4, so it becomes
        ' 5.
        If AssistanceSelected = AssistanceType.Wainright Then assistanceBonus = 2
        If coach = 0 Then
            coach = 3
        ElseIf cities.Length + assistanceBonus > coach Then
            coach += 1
        End If

        ' The cities are handled before DiscardPlayedCards empties the route array that cities
        ' points to.
        For num As Integer = 0 To cities.Length - 1
            Call CitySelection(cities(num), False)
        Next
        AddBonusChip(SelectBonusLengthChip(route.Length))
        AddBonusChip(SelectBonusEndGameChip())
        ' The change is logged only when the value actually changed.
        If CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text) <> coach Then
            AddText(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text & " received coach: " & coach)
        End If
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text = coach
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Refresh()

        Call DiscardPlayedCards()
        Call UpdateScore()

        Stage += 1
    End Sub
End Class
