Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Xml.XPath

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "---- Stage Flow ----"
    ''' <summary>
    ''' Handles selection of cards, sets default behavior, and scans through all visual controls hiding and displaying 
    ''' self based on game's turn stage. 
    ''' </summary>
    ''' <remarks>
    ''' Classic code smell, depends on correct global state values like Stage, PlayerIndex, and PlayerTurn.   
    ''' Should be reorganized to only work off function parameters into other functions. 
    ''' </remarks>
    Private Property Stage As TurnStage
        Get
            Return m_Stage
        End Get

        Set(ByVal value As TurnStage)
            m_Stage = value

            ' Every stage starts from a locked board, with the card, deck and hand panels
            ' disabled; the Select below re-enables only what a human player needs, so a computer
            ' player's turn leaves them all disabled.
            LabelTurnInfo.Text = ""
            PanelDisplayCards.Enabled = False
            PanelDeck.Enabled = False
            PanelHandCards.Enabled = False
            ' Entering Draw always resets the assistance choice to Postmaster, whoever's turn it
            ' is.
            If m_Stage = TurnStage.Draw Then AssistanceSelected = AssistanceType.Postmaster

            ' Indices 0 to 21 assume PanelCities holds at least 22 children and that each is a
            ' Panel, because the CType cast throws otherwise. Any city that still has a border
            ' from a previous highlight gets its border removed and its background made
            ' transparent.
            For CityIndex = 0 To 21
                PanelCities.Controls(CityIndex).Enabled = False
                If CType(PanelCities.Controls(CityIndex), Panel).BorderStyle <> BorderStyle.None Then
                    PanelCities.Controls(CityIndex).BackColor = Color.Transparent
                    CType(PanelCities.Controls(CityIndex), Panel).BorderStyle = BorderStyle.None
                End If
            Next CityIndex

            ' When UpdateGameInfo returns True, the setter stops here: the buttons and selectors
            ' below keep their previous visibility and all input panels stay disabled.
            If UpdateGameInfo() Then Exit Property

            'Initialize
            PanelCardSelector1.Visible = False
            PanelCardSelector2.Visible = False
            ButtonDiscard.Visible = False
            ButtonScore.Visible = False
            ButtonEndTurn.Visible = False
            ButtonDonePlacing.Visible = False
            ' An empty default keeps the Length check in Play valid when PlayerTurn is -1 and no
            ' route is read.
            Dim RouteCards() As CardsIndex = {}
            ' The player's route is the CardsIndex array kept in the Tag of the Cities child of that
            ' player's panel.
            If PlayerTurn > -1 Then RouteCards = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag
            RefreshMeeple()

            ' Each case acts only for Options.PlayerType.Human; other player types fall through
            ' with nothing enabled. Finish is the only stage that does not read
            ' PlayerOptions(PlayerTurn).
            Select Case m_Stage
                Case TurnStage.Draw
                    'Allow the user can click on a city or card, which ever was clicked first
                    Select Case PlayerOptions(PlayerTurn).Type
                        Case Options.PlayerType.Human
                            PanelDisplayCards.Enabled = True
                            PanelDeck.Enabled = True
                            AssistanceSelected = AssistanceType.Postmaster
                    End Select
                Case TurnStage.Play
                    'Allow the user can click on a card from their hand, a "card selector", enabled if the correct cards 
                    'are clicked in the correct order. 
                    Select Case PlayerOptions(PlayerTurn).Type
                        Case Options.PlayerType.Human
                            PanelHandCards.Enabled = True
                            ' Discard is offered only when the route holds at least one card.
                            ButtonDiscard.Visible = (RouteCards.Length > 0)
                    End Select
                Case TurnStage.Score
                    'Score the current route and/or end the turn
                    Select Case PlayerOptions(PlayerTurn).Type
                        Case Options.PlayerType.Human
                            ButtonScore.Visible = True
                            ButtonEndTurn.Visible = (AssistanceSelected <> AssistanceType.Wainright)
                    End Select
                Case TurnStage.Discard
                    'When player buys houses, must discard cards. Allow to select multiple cards. 
                    Select Case PlayerOptions(PlayerTurn).Type
                        Case Options.PlayerType.Human
                            PanelHandCards.Enabled = True
                    End Select
                Case TurnStage.Place
                    'Allow the user to buy the houses in cities, ending with the donebuttong
                    Select Case PlayerOptions(PlayerTurn).Type
                        Case Options.PlayerType.Human
                            ButtonDonePlacing.Visible = True
                    End Select
                Case TurnStage.Finish
                    'Score the game and stops game play. 
                    If FinalScoringCalculated = False Then
                        AdjustScores()
                    End If
            End Select

        End Set
    End Property
#End Region

#Region "---- Ulities ----"
    ''' <summary>
    ''' Plays one card from the current player's hand (Tag of the Hand child) onto the route (Tag
    ''' of the Cities child) through PlayCard, choosing the Left or Right selector by which end of
    ''' the route the card links to.
    ''' </summary>
    Private Sub PlayCardsAutomated()
        'Check all 6 hands cards if they match up and play the first card that matches up. 
        Dim RouteCards() As CardsIndex = CType(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag, CardsIndex())
        Dim HandCards() As CardsIndex = CType(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Hand).Tag, CardsIndex())
        Dim MatchIndex As Integer = 0
        ' An empty route counts as a left-end match with MatchIndex 0, so the first hand card
        ' starts the route.
        Dim PlayCardLeft As Boolean = (RouteCards.Length = 0)
        Dim PlayCardRight As Boolean = False
        If RouteCards.Length > 0 Then
            For X = 0 To HandCards.Length - 1
                Dim AlreadyInRoute As Boolean = False
                For H = 0 To HandCards.Length - 1
                    For A = 0 To RouteCards.Length - 1
                        If RouteCards(A) = HandCards(X) Then AlreadyInRoute = True
                    Next A
                Next H
                If AlreadyInRoute = False Then
                    ' The left end is RouteCards(0) and is tried before the right end, so a card
                    ' that links to both ends goes on the left. For example, with route [A, B, C]
                    ' and a hand card that links only to C, the left test fails, the right test
                    ' passes, and the card is played with Selector.Right.
                    If CardsLink(HandCards(X), RouteCards(0)) Then
                        PlayCardLeft = True
                        MatchIndex = X
                        ' The first hand card that matches either end wins and later cards
                        ' are not examined.
                        Exit For
                    End If
                    If CardsLink(HandCards(X), RouteCards(RouteCards.Length - 1)) Then
                        PlayCardRight = True
                        MatchIndex = X
                        Exit For
                    End If
                End If
            Next X
        End If
        If PlayCardLeft Then
            PlayCard(HandCards(MatchIndex), Selector.Left)
        ElseIf PlayCardRight Then
            PlayCard(HandCards(MatchIndex), Selector.Right)
        Else
            ' When no hand card fits either end, the played cards are discarded and the
            ' method calls itself to choose again for the route as it stands after the discard.
            DiscardPlayedCards()
            PlayCardsAutomated()
        End If
    End Sub

    ''' <summary>
    ''' Scores the current route when it is long enough; otherwise it ends scoring without
    ''' scoring anything.
    ''' </summary>
    Private Sub ScoreRouteAutomated()
        'Check if you have even place a single card, if so, can't score it, so end the turn. 
        Dim RouteCards() As CardsIndex = CType(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Cities).Tag, CardsIndex())
        ' The threshold is the coach level in the Text of the player's Coach label, plus one,
        ' and that Text must be numeric for CInt to convert it. For example, with Text "2" a route
        ' of 3 or more cards is scored, while a route of 2 goes to DoneScoring.
        If RouteCards.Length >= CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text) + 1 Then
            ScoreRoute(RouteCards)
        Else
            DoneScoring()
        End If
    End Sub
#End Region
End Class
