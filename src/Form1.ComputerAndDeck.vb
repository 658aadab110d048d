Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computer player's draw choice, reading the hand and the played route of the player whose
    ''' turn it is. With an empty hand it looks for linked display cards; otherwise it scores each
    ''' display card and picks a display card, an assistance or the deck.
    ''' </summary>
    Private Sub SelectCardAutomated()

        Dim CardSelect As CardsIndex
        Dim BestWeight As Integer
        Dim BestIndex As Integer
        Dim Weights() As Integer

        Dim CityInfo As City

        Dim CoachmanPossible As Boolean

        Dim HandCards() As CardsIndex
        Dim BoardCards() As CardsIndex

        ' Each player panel keeps its hand array in the Tag of its Hand child and its route array in
        ' the Tag of its Cities child; the rest of the form reads them the same way.
        HandCards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag
        BoardCards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag

        If HandCards.Length = 0 Then

            For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
                For J As Integer = I + 1 To PanelDisplayCards.Controls.Count - 1
                    If CardsLink(PanelDisplayCards.Controls(I).Tag, PanelDisplayCards.Controls(J).Tag) Then
                        DrawCard(I)
                        Exit Sub
                    End If
                Next
            Next

            ' No two display cards link, so the draw comes from the deck.
            DrawRandomCard()

        Else

            ' One weight per display position, so six display cards are assumed, matching the six
            ' PictureBoxDraw click handlers.
            ReDim Weights(5)
            Weights(0) = 0
            Weights(1) = 0
            Weights(2) = 0
            Weights(3) = 0
            Weights(4) = 0
            Weights(5) = 0

            ' A display card loses 4 for each copy already in hand and gains weight for each hand
            ' card it links to.
            For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
                For J As Integer = 0 To HandCards.Length - 1

                    If HandCards(J) = PanelDisplayCards.Controls(I).Tag Then
                        Weights(I) -= 4
                    ElseIf CardsLink(PanelDisplayCards.Controls(I).Tag, HandCards(J)) Then
                        CardSelect = PanelDisplayCards.Controls(I).Tag
                        If CardSelect >= CardsIndex.GreyAugsburg AndAlso CardSelect <= CardsIndex.GreyWursburg Then
                            Weights(I) += 1
                        Else
                            Weights(I) += 2
                        End If
                    End If

                Next
                ' The route is scored the same way as the hand: duplicates lose 4 and linked cards
                ' gain weight.
                For J As Integer = 0 To BoardCards.Length - 1

                    If BoardCards(J) = PanelDisplayCards.Controls(I).Tag Then
                        Weights(I) -= 4
                    ElseIf CardsLink(PanelDisplayCards.Controls(I).Tag, BoardCards(J)) Then
                        CardSelect = PanelDisplayCards.Controls(I).Tag
                        If CardSelect >= CardsIndex.GreyAugsburg AndAlso CardSelect <= CardsIndex.GreyWursburg Then
                            Weights(I) += 1
                        Else
                            Weights(I) += 2
                        End If
                    End If

                Next

                ' City panels carry a City record whose index matches a card value; each house the
                ' current player already has on the display card's city lowers its weight by 1.
                For J As Integer = 0 To PanelCities.Controls.Count - 1
                    CityInfo = PanelCities.Controls(J).Tag
                    If CityInfo.index = PanelDisplayCards.Controls(I).Tag Then
                        For K As Integer = 0 To CityInfo.players.Length - 1
                            If CityInfo.players(K) = PlayerTurn Then
                                Weights(I) -= 1
                            End If
                        Next
                    End If
                Next

            Next

            ' Strict comparison keeps the first of equal weights; for weights {2, 3, 3, -4, 0, 1}
            ' BestIndex ends as 1 with BestWeight 3.
            BestWeight = -100
            BestIndex = -1
            For I As Integer = 0 To Weights.Length - 1
                If Weights(I) > BestWeight Then
                    BestWeight = Weights(I)
                    BestIndex = I
                End If
            Next

            CoachmanPossible = False

            ' Checked only when a route exists, exactly one card has been drawn this turn and the
            ' hand holds four cards.
            If BoardCards.Length > 0 AndAlso CardsDrawn = 1 AndAlso HandCards.Length = 4 Then
                For I As Integer = 0 To HandCards.Length - 1
                    Dim Duplicate As Boolean = False
                    For J As Integer = 0 To BoardCards.Length - 1
                        If HandCards(I) = BoardCards(J) Then
                            Duplicate = True
                        End If
                    Next
                    ' A hand card that is not already on the route and links to the route's first
                    ' card qualifies; the coachman then becomes possible if any other hand card
                    ' links to it or to either end of the route.
                    If Not Duplicate Then
                        If CardsLink(HandCards(I), BoardCards(0)) Then

                            For J As Integer = 0 To HandCards.Length - 1
                                If J <> I Then
                                    If Not CardsLink(HandCards(I), HandCards(J)) AndAlso _
                                    Not (CardsLink(HandCards(J), BoardCards(BoardCards.Length - 1)) OrElse _
                                    CardsLink(HandCards(J), BoardCards(0))) Then
                                        'no need for coachman
                                    Else
                                        CoachmanPossible = True
                                    End If
                                End If

                            Next


                        End If
                    End If
                Next

            End If

            ' A positive best weight means a useful display card exists: the coachman is taken
            ' when possible, otherwise that card is drawn. Without one, the bailiff is used while
            ' its button is still visible (AddCardToHand hides it after any draw); otherwise the
            ' draw comes from the deck.
            If BestWeight > 0 Then
                If CoachmanPossible Then
                    SelectAssistance(AssistanceType.Coachman)
                    UpdateGameInfo()
                Else
                    DrawCard(BestIndex)
                End If
            Else
                If ButtonBailiff.Visible Then
                    SelectAssistance(AssistanceType.Bailiff)
                    UpdateGameInfo()
                Else
                    DrawRandomCard()
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Computer player's house placement, run only while ButtonDonePlacing is disabled. Every
    ''' selected city is deselected and sorted into one of nine groups; then either all cities of
    ''' the largest group are reselected, or the first city of each non-empty group, before placing
    ''' is finished.
    ''' </summary>
    Private Sub PlaceHousesAutomated()

        If Not ButtonDonePlacing.Enabled Then

            Dim CityGroups(8)() As CardsIndex
            Dim Count As Integer
            Dim CitiesNumber As Integer

            CityGroups(0) = New CardsIndex() {}
            CityGroups(1) = New CardsIndex() {}
            CityGroups(2) = New CardsIndex() {}
            CityGroups(3) = New CardsIndex() {}
            CityGroups(4) = New CardsIndex() {}
            CityGroups(5) = New CardsIndex() {}
            CityGroups(6) = New CardsIndex() {}
            CityGroups(7) = New CardsIndex() {}
            CityGroups(8) = New CardsIndex() {}

            For I As Integer = 0 To CitiesAvailableForSelection.Length - 1
                If CitiesSelectedForPlacing(I) Then

                    Count = -1

                    ' Each case maps a city to its group index, 0 through 8.
                    Select Case CitiesAvailableForSelection(I)
                        Case CardsIndex.RedBudweis, CardsIndex.RedPilsen
                            Count = 0
                        Case CardsIndex.RedLinz, CardsIndex.RedSalzburg
                            Count = 1
                        Case CardsIndex.PurpleCarlsruhe, CardsIndex.PurpleFreiburg, CardsIndex.PurpleMannheim
                            Count = 2
                        Case CardsIndex.GreyAugsburg, CardsIndex.GreyIngolstadt, CardsIndex.GreyKempten, _
                            CardsIndex.GreyMunchen, CardsIndex.GreyNurnberg, CardsIndex.GreyPassau, _
                            CardsIndex.GreyRegensburg, CardsIndex.GreyWursburg
                            Count = 3
                        Case CardsIndex.GreenSigmaringen
                            Count = 4
                        Case CardsIndex.GreenStuttgart, CardsIndex.GreenUlm
                            Count = 5
                        Case CardsIndex.DarkGreyLodz
                            Count = 6
                        Case CardsIndex.BlueBasel, CardsIndex.BlueZurich
                            Count = 7
                        Case CardsIndex.BlueInnsbruck
                            Count = 8
                    End Select

                    ' Appends the city to its group by growing that group one slot.
                    CitiesNumber = CityGroups(Count).Length
                    ReDim Preserve CityGroups(Count)(CitiesNumber)
                    CityGroups(Count)(CitiesNumber) = CitiesAvailableForSelection(I)

                    ' Deselects now; the chosen cities are selected again below.
                    CitySelection(CitiesAvailableForSelection(I), False)

                End If
            Next

            RefreshMeeple()

            ' After this loop, CitiesNumber is the number of non-empty groups and Count is the
            ' size of the largest one; for group sizes {2, 0, 0, 3, 0, 0, 0, 0, 0}, CitiesNumber =
            ' 2 and Count = 3.
            CitiesNumber = 0
            Count = 0

            For I As Integer = 0 To CityGroups.Length - 1
                If CityGroups(I).Length > 0 Then CitiesNumber += 1
                If CityGroups(I).Length > Count Then Count = CityGroups(I).Length
            Next

            'highest number will be either max for which there are cities
            '0r if the number of collections with cities is greater than
            'the highest number of cities in any collection, then it must 
            'be 1
            'thus, select only those cities 
            For I As Integer = 0 To CityGroups.Length - 1
                ' If Count > CitiesNumber, every city in each group of size Count is reselected;
                ' with sizes 2 and 3 that gives the three cities of group 3. Otherwise Exit For
                ' keeps only the first city of each non-empty group; with sizes 1, 1 and 2 (Count
                ' 2 <= 3), three cities are selected, one per group.
                For J As Integer = 0 To CityGroups(I).Length - 1
                    If Count > CitiesNumber AndAlso CityGroups(I).Length = Count Then
                        CitySelection(CityGroups(I)(J), True)
                    ElseIf Count <= CitiesNumber Then
                        CitySelection(CityGroups(I)(J), True)
                    End If
                    If Count <= CitiesNumber Then Exit For
                Next
            Next

        End If

        ' Runs whether or not the selection was regrouped, ending the placement step.
        RefreshMeeple()
        DonePlacingRoutes()

    End Sub

    ''' <summary>
    ''' Computer player's discard: the first hand card linking to neither end of the route, or hand
    ''' card 0 if the route is empty or every card links; at least one hand card is expected.
    ''' </summary>
    Private Sub DiscardCardAutomated()

        Dim HandCards() As CardsIndex
        Dim CardsBoard() As CardsIndex
        Dim DiscardIndex As Integer

        CardsBoard = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
        HandCards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag
        DiscardIndex = 0

        If CardsBoard.Length > 0 Then

            For I = 0 To HandCards.Length - 1
                If Not CardsLink(HandCards(I), CardsBoard(0)) AndAlso _
                Not CardsLink(HandCards(I), CardsBoard(CardsBoard.Length - 1)) Then
                    DiscardIndex = I
                    Exit For
                End If
            Next

        End If

        DiscardHandCard(HandCards(DiscardIndex))

    End Sub

    ''' <summary>
    ''' For each of the four players with a non-empty score, subtracts the number of houses left
    ''' from it; for example, 17 and 3 leave 14.
    ''' </summary>
    Private Sub AdjustScores()

        For I As Integer = 0 To 3
            If Not PanelPlayers.Controls(I).Controls(PlayerInfo.Points).Text = "" Then
                PanelPlayers.Controls(I).Controls(PlayerInfo.Points).Text = _
                    CInt(PanelPlayers.Controls(I).Controls(PlayerInfo.Points).Text) - _
                    CInt(PanelPlayers.Controls(I).Controls(PlayerInfo.Houses).Text)

            End If
        Next

        FinalScoringCalculated = True

    End Sub


    ''' <summary>
    ''' Resets the whole board, then refreshes the game information display.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialize()
        UpdateGameInfo()
    End Sub

    ''' <summary>
    ''' Resets chips, player panels, city panels, hand and display cards, and the deck for a new
    ''' game; the Finally block restores the cursor even if a step throws.
    ''' </summary>
    Private Sub Initialize()

        Cursor = Cursors.WaitCursor
        Try

            Map1.BringToFront()
            PanelCities.SendToBack()
            LabelTurnInfo.BringToFront()

            ' Tagging every chip picture None makes UpdateChipImages clear its image; that call
            ' also sets each chip picture Visible again, so hiding them here lasts only until
            ' then.
            PanelBlue.Tag = ChipsIndex.None
            PanelPurple.Tag = ChipsIndex.None
            PanelGreen.Tag = ChipsIndex.None
            PanelRed.Tag = ChipsIndex.None
            PanelGrey.Tag = ChipsIndex.None
            PanelFirstOut.Tag = ChipsIndex.None
            PanelRoute5.Tag = ChipsIndex.None
            PanelRoute6.Tag = ChipsIndex.None
            PanelRoute7.Tag = ChipsIndex.None
            PanelEachProvince.Tag = ChipsIndex.None

            PanelBlue.Visible = False
            PanelPurple.Visible = False
            PanelGreen.Visible = False
            PanelRed.Visible = False
            PanelGrey.Visible = False
            PanelFirstOut.Visible = False
            PanelRoute5.Visible = False
            PanelRoute6.Visible = False
            PanelRoute7.Visible = False
            PanelEachProvince.Visible = False

            LabelPlayerPoints1.Enabled = False
            LabelPlayerPoints2.Enabled = False
            LabelPlayerPoints3.Enabled = False
            LabelPlayerPoints4.Enabled = False
            For I As Integer = 0 To ScorePanels.Length - 1
                If Not IsNothing(ScorePanels(I)) Then CloseScorePanel(ScorePanels(I))
            Next

            FinalScoringCalculated = False

            LabelLog.Text = ""

            PanelDisplayCards.Enabled = False
            PanelDeck.Enabled = False

            ' -1 means no player's turn; AddCardToHand tests PlayerTurn > -1 before indexing
            ' PlayerOptions.
            PlayerTurn = -1


            ' Clears each player panel: the Hand child holds the hand count text and hand array, the
            ' Cities child holds the route pictures and route array, and the Points child holds the
            ' value AdjustScores adjusts.
            For I As Integer = 0 To PanelPlayers.Controls.Count - 1

                PanelPlayers.Controls(I).Controls(PlayerInfo.Name).Text = ""
                PanelPlayers.Controls(I).Controls(PlayerInfo.Name).Tag = Nothing
                PanelPlayers.Controls(I).Controls(PlayerInfo.Hand).Text = ""
                PanelPlayers.Controls(I).Controls(PlayerInfo.Hand).Tag = Nothing
                ClearAndDispose(PanelPlayers.Controls(I).Controls(PlayerInfo.Cities))
                PanelPlayers.Controls(I).Controls(PlayerInfo.Cities).Tag = Nothing
                PanelPlayers.Controls(I).Controls(PlayerInfo.Coach).Text = ""
                PanelPlayers.Controls(I).Controls(PlayerInfo.Houses).Text = ""
                PanelPlayers.Controls(I).Controls(PlayerInfo.Points).Text = ""
                PanelPlayers.Controls(I).Controls(PlayerInfo.Points).Tag = Nothing

            Next

            ' Replaces each city control, from BlueBasel up to RedSalzburg, with a disabled,
            ' transparent panel of the same bounds whose Tag is a City record with an empty
            ' players array. SetChildIndex puts it back at the same position, so
            ' PanelCities.Controls(I) stays matched to card value I, which SelectCardAutomated
            ' relies on.
            For I As CardsIndex = CardsIndex.BlueBasel To CardsIndex.RedSalzburg

                Dim TemporaryPanel As New Panel
                TemporaryPanel.Location = PanelCities.Controls(I).Location
                TemporaryPanel.Size = PanelCities.Controls(I).Size
                TemporaryPanel.BackColor = Color.Transparent


                Dim TemporaryState As New City
                TemporaryState.index = I
                ReDim TemporaryState.players(-1)

                TemporaryPanel.Tag = TemporaryState

                TemporaryPanel.Enabled = False

                AddHandler TemporaryPanel.Click, AddressOf City_Click

                PanelCities.Controls(I).Dispose()
                PanelCities.Controls.Add(TemporaryPanel)
                PanelCities.Controls.SetChildIndex(TemporaryPanel, I)

            Next

            PanelCardSelector1.Visible = False
            PanelCardSelector2.Visible = False
            ButtonDiscard.Visible = False
            ButtonScore.Visible = False
            ButtonEndTurn.Visible = False
            ButtonDonePlacing.Visible = False

            GameStarted = False

            ' Rebuilt every game. Row order matches ChipsIndex values as used by UpdateChipImages,
            ' and the row lengths add up to chip image offsets.
            ChipLegend = New Integer()() {New Integer() {3, 2, 1}, _
                                          New Integer() {3, 2, 1}, _
                                          New Integer() {3, 2, 1}, _
                                          New Integer() {4, 3, 2}, _
                                          New Integer() {5, 4, 3, 2}, _
                                          New Integer() {1}, _
                                          New Integer() {2, 1}, _
                                          New Integer() {3, 2, 1}, _
                                          New Integer() {4, 3, 2, 1}, _
                                          New Integer() {6, 5, 4, 3}}

            ' Clears the chip images, since every chip is tagged None.
            UpdateChipImages()

            For I As Integer = 0 To PanelHandCards.Controls.Count - 1
                CType(PanelHandCards.Controls(I), PictureBox).Tag = CardsIndex.None
                CType(PanelHandCards.Controls(I), PictureBox).Image = Nothing
                CType(PanelHandCards.Controls(I), PictureBox).Refresh()
            Next

            ClearAndDispose(PanelPlayedCards)
            ClearAndDispose(PanelHandCards)
            UpdateCities()
            DrawPile.Clear()
            ReDim DiscardPile(-1)

            ' Three copies of every CardsIndex value go to DiscardPile; GameStarted is false, so
            ' nothing is drawn. DiscardCard skips values not above -1.
            Dim CardIndexArray() As CardsIndex = System.Enum.GetValues(GetType(CardsIndex))

            For I As Integer = 0 To CardIndexArray.Length - 1
                DiscardCard(CardIndexArray(I))
                DiscardCard(CardIndexArray(I))
                DiscardCard(CardIndexArray(I))
            Next

            For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
                CType(PanelDisplayCards.Controls(I), PictureBox).Tag = CardsIndex.None
                CType(PanelDisplayCards.Controls(I), PictureBox).Image = Nothing
                CType(PanelDisplayCards.Controls(I), PictureBox).Refresh()
            Next

            ' DrawPile was just cleared, so the counter shows the discard pile's size until the
            ' first draw shuffles it into the deck.
            LabelCardsLeft.Text = DiscardPile.Length

            For I As Integer = 0 To PanelAssistanceButtons.Controls.Count - 1
                PanelAssistanceButtons.Controls(I).BackColor = Color.Transparent
                PanelAssistanceButtons.Controls(I).Visible = False
            Next

            PanelCities.Refresh()

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Appends a card to DiscardPile, ignoring values not above -1. During a game it also refills
    ''' at most one empty display slot, the first one found, from the deck.
    ''' </summary>
    Private Sub DiscardCard(ByVal type As CardsIndex)

        If type > -1 Then
            Dim TemporaryCount As Integer = DiscardPile.Length
            ReDim Preserve DiscardPile(TemporaryCount)
            DiscardPile(TemporaryCount) = type
            If GameStarted Then
                For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
                    If PanelDisplayCards.Controls(I).Tag = CardsIndex.None Then
                        DrawNewCard(I)
                        Exit For
                    End If
                Next
            End If
        Else
            'do nothing
        End If

    End Sub

    ''' <summary>
    ''' Moves every discarded card into DrawPile in random order, picking a random position each
    ''' round and closing the gap by shifting later cards left. For a pile of 5 and Rnd() = 0.5,
    ''' index 2 is taken; ReDim Preserve to Length - 2 shrinks by one, and at length 1 it leaves an
    ''' empty array, ending the loop.
    ''' </summary>
    Private Sub FillDrawPile()

        Randomize()

        Dim TemporaryCount As Integer
        Do While DiscardPile.Length > 0
            ' Int(Rnd() * Length) gives an index from 0 to Length - 1, because Rnd() is below 1.
            TemporaryCount = Int(Rnd() * DiscardPile.Length)
            DrawPile.Enqueue(DiscardPile(TemporaryCount))
            For I As Integer = TemporaryCount To DiscardPile.Length - 2
                DiscardPile(I) = DiscardPile(I + 1)
            Next

            ReDim Preserve DiscardPile(DiscardPile.Length - 2)

        Loop

        LabelCardsLeft.Text = DrawPile.Count

    End Sub

    ''' <summary>
    ''' Fills one display slot from the deck; when no card remains, DrawCard returns None and the
    ''' slot is left blank.
    ''' </summary>
    Private Sub DrawNewCard(ByVal displayCardIndex As Integer)

        Dim NewCard As CardsIndex = DrawCard()
        CType(PanelDisplayCards.Controls(displayCardIndex), PictureBox).Tag = NewCard

        If NewCard = CardsIndex.None Then
            CType(PanelDisplayCards.Controls(displayCardIndex), PictureBox).Image = Nothing
        ElseIf CType(PanelDisplayCards.Controls(displayCardIndex), PictureBox).Image IsNot ImageListCards.Images(NewCard) Then
            CType(PanelDisplayCards.Controls(displayCardIndex), PictureBox).Image = ImageListCards.Images(NewCard)
        End If

        CType(PanelDisplayCards.Controls(displayCardIndex), PictureBox).Refresh()

    End Sub

    ''' <summary>
    ''' Sends every display card to DiscardPile, then deals all six slots again from the deck. The
    ''' discarded cards can come back once the deck is reshuffled.
    ''' </summary>
    Private Sub DrawNewCards()

        For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
            DiscardCard(CType(PanelDisplayCards.Controls(I), PictureBox).Tag)
        Next

        For I As Integer = 0 To PanelDisplayCards.Controls.Count - 1
            DrawNewCard(I)
        Next

    End Sub

    ''' <summary>
    ''' Returns the top deck card, or None when the deck is empty. Refilling right after the last
    ''' card is taken means the label shows the reshuffled count and the next call draws from the
    ''' new pile.
    ''' </summary>
    Private Function DrawCard() As CardsIndex

        Dim TemporaryCard As CardsIndex = CardsIndex.None
        If DrawPile.Count > 0 Then TemporaryCard = DrawPile.Dequeue()
        LabelCardsLeft.Text = DrawPile.Count

        If DrawPile.Count = 0 Then FillDrawPile()

        Return TemporaryCard

    End Function


    ''' <summary>
    ''' Sets each map chip picture from its ChipsIndex tag. The image index is the total length of
    ''' all ChipLegend rows before row Value, plus the number of -1 entries in row Value. For Value
    ''' 2, rows 0 and 1 give 3 + 3 = 6, so image 6 is used while no entry of row 2 is -1. A row made
    ''' only of -1 entries clears the image.
    ''' </summary>
    Private Sub UpdateChipImages()

        Dim Value As ChipsIndex
        Dim Points As Integer
        Dim Active As Boolean

        For I As Integer = 0 To Map1.Controls.Count - 1
            If TypeOf Map1.Controls(I).Tag Is ChipsIndex Then

                Value = Map1.Controls(I).Tag
                If Value = ChipsIndex.None Then
                    CType(Map1.Controls(I), PictureBox).Image = Nothing
                Else

                    Points = 0
                    For J As Integer = 0 To Value - 1
                        Points += ChipLegend(J).Length
                    Next
                    Active = False

                    For J As Integer = 0 To ChipLegend(Value).Length - 1
                        If ChipLegend(Value)(J) = -1 Then
                            Points += 1
                        Else
                            Active = True
                        End If
                    Next

                    If Active Then
                        CType(Map1.Controls(I), PictureBox).Image = ImageListChips.Images(Points)
                    Else
                        CType(Map1.Controls(I), PictureBox).Image = Nothing
                    End If

                End If

                CType(Map1.Controls(I), PictureBox).Visible = True

            End If
        Next

        PanelCities.Refresh()

    End Sub

    ''' <summary>
    ''' Draws from the deck only while some card remains in either pile.
    ''' </summary>
    Private Sub DrawRandomCard()

        If (DiscardPile.Length + DrawPile.Count) > 0 Then AddCardToHand(DrawCard())

    End Sub

    Private Sub PanelDeck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCardsLeft.Click, PanelDeck.Click
        DrawRandomCard()
    End Sub

    ''' <summary>
    ''' Gives a card to the current player: increments the hand count text, appends to the hand
    ''' array, hides the bailiff button and counts the draw. For a human player it also adds a
    ''' clickable picture to the right of the existing ones.
    ''' </summary>
    Private Sub AddCardToHand(ByVal card As CardsIndex)

        ' The hand count text must already hold a number for CInt to succeed.
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Text = CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Text) + 1
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Refresh()

        Dim HandCards() As CardsIndex = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag

        Dim TemporaryCount As Integer = HandCards.Length
        ReDim Preserve HandCards(TemporaryCount)
        HandCards(TemporaryCount) = card
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag = HandCards

        ButtonBailiff.Visible = False
        CardsDrawn += 1

        If PlayerTurn > -1 AndAlso PlayerOptions(PlayerTurn).Type = Options.PlayerType.Human Then

            AddHandPicture(card)

        End If

        UpdateGameInfo()

    End Sub

    ''' <summary>
    ''' Adds a clickable picture of the card to the right of the hand pictures already shown.
    ''' </summary>
    Private Sub AddHandPicture(ByVal card As CardsIndex)
        Dim PictureBoxHandCard As New PictureBox
        PictureBoxHandCard.Tag = card
        PictureBoxHandCard.Width = PanelCardSelector1.Width
        PictureBoxHandCard.Height = PanelHandCards.Height
        PictureBoxHandCard.Top = 0
        PictureBoxHandCard.Left = PanelHandCards.Controls.Count * PanelCardSelector1.Width
        PictureBoxHandCard.Image = ImageListCards.Images(card)
        AddHandler PictureBoxHandCard.Click, AddressOf PictureBoxHand_Click
        PanelHandCards.Controls.Add(PictureBoxHandCard)
        PanelHandCards.Left = 0
        PanelHandCards.Refresh()
    End Sub

    ''' <summary>
    ''' Takes the display card at index into the current player's hand and refills that slot from
    ''' the deck; an empty slot does nothing.
    ''' </summary>
    Private Function DrawCard(ByVal index As Integer) As Boolean

        Dim Type As CardsIndex = PanelDisplayCards.Controls(index).Tag
        Dim Result As Boolean

        If Type <> CardsIndex.None Then

            DrawNewCard(index)

            AddCardToHand(Type)

        End If

        Return Result

    End Function

    Private Sub PictureBoxDraw_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxDraw1.Click, PictureBoxDraw2.Click, PictureBoxDraw3.Click, PictureBoxDraw4.Click, PictureBoxDraw5.Click, PictureBoxDraw6.Click

        ' The clicked picture's position among the display cards is the slot index; a sender not
        ' found there yields -1 and is ignored.
        Dim Index As Integer = PanelDisplayCards.Controls.IndexOf(sender)
        If Index < 0 Then Exit Sub

        DrawCard(Index)

    End Sub

End Class
