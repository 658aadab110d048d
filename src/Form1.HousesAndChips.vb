Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the remaining point values of each chip group, indexed by ChipsIndex. A taken chip is
    ''' set to -1. A chip's image offset is its position counted across all groups in order, and
    ''' that position is used as the index into ImageListChips.
    ''' </summary>
    Private ChipLegend()() As Integer

    Private Enum AssistanceType As Integer
        None = -1
        Postmaster = 0
        Bailiff = 1
        Coachman = 2
        Wainright = 3
    End Enum

    ''' <summary>
    ''' These values are used directly as indexes into PanelCities.Controls, so the child order of
    ''' that panel must follow this enum. Each region's cities are contiguous, which lets the range
    ''' loops in SelectBonusRegionChip work; DarkGreyLodz belongs to no region range.
    ''' </summary>
    Private Enum CardsIndex As Integer
        None = -1
        BlueBasel = 0
        BlueInnsbruck = 1
        BlueZurich = 2
        DarkGreyLodz = 3
        GreenSigmaringen = 4
        GreenStuttgart = 5
        GreenUlm = 6
        GreyAugsburg = 7
        GreyIngolstadt = 8
        GreyKempten = 9
        GreyMunchen = 10
        GreyNurnberg = 11
        GreyPassau = 12
        GreyRegensburg = 13
        GreyWursburg = 14
        PurpleCarlsruhe = 15
        PurpleFreiburg = 16
        PurpleMannheim = 17
        RedBudweis = 18
        RedLinz = 19
        RedPilsen = 20
        RedSalzburg = 21
    End Enum

    ''' <summary>
    ''' imageOffset is the flat ChipLegend position used to pick the chip's picture.
    ''' </summary>
    Private Structure Chip
        Public type As ChipsIndex
        Public points As Integer
        Public imageOffset As Integer
    End Structure

    ''' <summary>
    ''' The first ten values index ChipLegend; None marks the lack of a chip.
    ''' </summary>
    Private Enum ChipsIndex As Integer
        Blue = 0
        Purple = 1
        Green = 2
        Red = 3
        Grey = 4
        EndGame = 5
        Route5 = 6
        Route6 = 7
        Route7 = 8
        EachProvince = 9
        None = 10
    End Enum

    ''' <summary>
    ''' Lists the seats that have a house in the city, in placing order. That order sets each
    ''' meeple's draw slot.
    ''' </summary>
    Private Structure City
        Public index As CardsIndex
        Public players() As Integer
    End Structure

    ''' <summary>
    ''' These values match the child order of each player panel: 0 is the name, 3 the coach level, 4
    ''' the houses left and 5 the score, whose Tag holds that player's Chip array.
    ''' </summary>
    Private Enum PlayerInfo As Integer
        Name
        Hand
        Cities
        Coach
        Houses
        Points
    End Enum

    Private Enum Selector As Integer
        Left = 1
        Right = 2
    End Enum

    Private Enum TurnStage As Integer
        Start = 0
        Draw = 1
        Play = 2
        Score = 3
        Discard = 4
        Place = 5
        Finish = 6
    End Enum

    ''' <summary>
    ''' Recomputes the score from scratch rather than adding to it. The coach level gives 2, 3, 5, 7
    ''' or 10 points for levels 3 to 7, and 0 otherwise, and every awarded chip's points are added
    ''' on top. For example, level 5 with chips of 6 and 3 gives 5+6+3=14.
    ''' </summary>
    Private Sub UpdateScore()
        Dim Points As Integer = 0
        ' The score label's Tag must already hold an array, even an empty one, because its Length
        ' is read below.
        Dim ColorChips() As Chip = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Tag
        Dim Coaches As Integer = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text

        Select Case Coaches
            Case 3
                Points += 2
            Case 4
                Points += 3
            Case 5
                Points += 5
            Case 6
                Points += 7
            Case 7
                Points += 10
        End Select

        ' add points from color chips
        For x As Integer = 0 To ColorChips.Length - 1
            Points += ColorChips(x).points
        Next

        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Text = Points
        PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Refresh()
    End Sub

    ''' <summary>
    ''' Places one house for the current player. A city that already has this player's house is left
    ''' unchanged, so selecting the same city twice costs only one house.
    ''' </summary>
    Private Sub AddMeeple(ByVal city As CardsIndex)

        If PlayerTurn = -1 Then Return

        ' City is a structure, so this is a copy. ReDim creates a new players array, so the copy
        ' must be written back to Tag for the change to be kept.
        Dim CityInfo As City = PanelCities.Controls(city).Tag
        Dim playerlen As Integer = CityInfo.players.Length
        Dim Found As Boolean = False

        For i = 0 To CityInfo.players.Length - 1
            If CityInfo.players(i) = PlayerTurn Then
                Found = True
                playerlen = i
                Exit For
            End If
        Next

        If Not Found Then
            'Add Meeple
            ReDim Preserve CityInfo.players(playerlen)
            CityInfo.players(playerlen) = PlayerTurn
            PanelCities.Controls(city).Tag = CityInfo
            ' The house count drops before the bonus checks, so the end-game check below sees the
            ' new count. For example, placing the last house makes it "0" and triggers that chip.
            PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Houses).Text = CInt(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Houses).Text) - 1
            ' updating the number of houses is too slow - it doesnt refresh so we need to refresh it
            PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Houses).Refresh()

            ' check for bonus chips
            AddBonusChip(SelectBonusEndGameChip())
            AddBonusChip(SelectBonusRegionChip(city))
            AddBonusChip(SelectBonusOneInEachRegionChip())

            ' The score is recomputed after all three checks, so any chip awarded on this
            ' placement is included.
            UpdateScore()
        End If

    End Sub

    ''' <summary>
    ''' Returns the next unused chip of the city's region if the current player now has a house in
    ''' every city of that region and has not already received that colour. Otherwise it returns a
    ''' chip of type None, which AddBonusChip ignores.
    ''' </summary>
    Private Function SelectBonusRegionChip(city As CardsIndex) As Chip
        Dim chipstart As CardsIndex = CardsIndex.None
        Dim chipend As CardsIndex = CardsIndex.None
        Dim chiptype As ChipsIndex = ChipsIndex.None
        Dim ChipIndex As Integer = 0
        Dim bonus As Chip
        bonus.points = 0
        bonus.type = ChipsIndex.None

        Select Case city
            Case CardsIndex.BlueBasel, CardsIndex.BlueInnsbruck, CardsIndex.BlueZurich
                chiptype = ChipsIndex.Blue
                chipstart = CardsIndex.BlueBasel
                chipend = CardsIndex.BlueZurich
            Case CardsIndex.RedBudweis, CardsIndex.RedLinz, CardsIndex.RedPilsen, CardsIndex.RedSalzburg
                chiptype = ChipsIndex.Red
                chipstart = CardsIndex.RedBudweis
                chipend = CardsIndex.RedSalzburg
            Case CardsIndex.PurpleCarlsruhe, CardsIndex.PurpleFreiburg, CardsIndex.PurpleMannheim
                chiptype = ChipsIndex.Purple
                chipstart = CardsIndex.PurpleCarlsruhe
                chipend = CardsIndex.PurpleMannheim
            Case CardsIndex.GreenSigmaringen, CardsIndex.GreenStuttgart, CardsIndex.GreenUlm
                chiptype = ChipsIndex.Green
                chipstart = CardsIndex.GreenSigmaringen
                chipend = CardsIndex.GreenUlm
            Case CardsIndex.GreyAugsburg To CardsIndex.GreyWursburg
                chiptype = ChipsIndex.Grey
                chipstart = CardsIndex.GreyAugsburg
                chipend = CardsIndex.GreyWursburg
        End Select

        ' there is no regional bonus for this city
        If chipstart = CardsIndex.None Then Return bonus

        ' Has this bonus previously been awarded to this player?
        Dim ScorePoints() As Chip = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Tag
        For x As Integer = 0 To ScorePoints.Length - 1
            If ScorePoints(x).type = chiptype Then
                Return bonus
            End If
        Next

        ' Does the player meet the requirements for the bonus?  i.e. do they have a meeple in each of the cities in the region
        For x As Integer = chipstart To chipend
            Dim CityInfo As City = PanelCities.Controls(x).Tag
            Dim Found As Boolean = False
            For i = 0 To CityInfo.players.Length - 1
                If CityInfo.players(i) = PlayerTurn Then
                    Found = True
                    Exit For
                End If
            Next

            If Not Found Then Return bonus
        Next

        ' get the index to the correct bonus chip based on region            
        For i = 0 To chiptype - 1
            ChipIndex += ChipLegend(i).Length
        Next

        ' Takes the first chip not yet taken and marks it -1, so later winners receive the next
        ' one. If every chip is taken, the result stays None.
        For i = 0 To ChipLegend(chiptype).Length - 1
            If ChipLegend(chiptype)(i) > -1 Then
                bonus.points = ChipLegend(chiptype)(i)
                bonus.type = chiptype
                bonus.imageOffset = ChipIndex
                ChipLegend(chiptype)(i) = -1
                Exit For
            End If

            ChipIndex += 1
        Next

        Return bonus
    End Function

    ''' <summary>
    ''' Fires when the player has just reached zero houses or has coach level 7 shown. It takes the
    ''' first unused EndGame chip, whose image offset starts after groups 0 to 4.
    ''' </summary>
    Private Function SelectBonusEndGameChip() As Chip
        'The Bonus points for this chip is equal to the number of remaining meeples when the first player has placed the last one.
        Dim bonus As Chip
        bonus.points = 0
        bonus.type = ChipsIndex.None

        ' Am I the first one to place all my meeples or have I just reached coach level 7 (end game rules) ?
        If PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Houses).Text = "0" OrElse PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Coach).Text = "7" Then
            Dim ChipIndex As Integer = 0
            For x As Integer = 0 To ChipsIndex.EndGame - 1
                ChipIndex += ChipLegend(x).Length
            Next

            For i = 0 To ChipLegend(ChipsIndex.EndGame).Length - 1
                If ChipLegend(ChipsIndex.EndGame)(i) > -1 Then
                    bonus.points = ChipLegend(ChipsIndex.EndGame)(i)
                    bonus.type = ChipsIndex.EndGame
                    bonus.imageOffset = ChipIndex
                    ChipLegend(ChipsIndex.EndGame)(i) = -1
                    Exit For
                End If

                ChipIndex += 1
            Next
        End If
        Return bonus
    End Function

    ''' <summary>
    ''' Awards the EachProvince chip once per player, and only when all nine flags below are set by
    ''' the player's houses. Each flag is set by the cities listed in its case.
    ''' </summary>
    Private Function SelectBonusOneInEachRegionChip() As Chip
        'Awarded when the player has a meeple in at least one city of each province
        Dim bonus As Chip
        bonus.points = 0
        bonus.type = ChipsIndex.None

        ' Has this bonus previously been awarded to this player?
        Dim BonusChips() As Chip = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Tag
        For x As Integer = 0 To BonusChips.Length - 1
            If BonusChips(x).type = ChipsIndex.EachProvince Then Return bonus
        Next

        Dim red, purple, grey, green, blue, green2, purple2, blue2, blue3 As Boolean
        blue3 = False
        green2 = False
        purple2 = False
        red = False
        grey = False
        purple = False
        blue = False
        blue2 = False
        green = False

        ' Checks every city panel, not only the ones placed this turn, so earlier houses count
        ' too.
        For x As Integer = 0 To PanelCities.Controls.Count - 1
            Dim CityInfo As City = PanelCities.Controls(x).Tag

            For i = 0 To CityInfo.players.Length - 1
                If CityInfo.players(i) = PlayerTurn Then
                    'got a meeple on this town
                    Select Case CityInfo.index
                        Case CardsIndex.RedBudweis, CardsIndex.RedPilsen
                            red = True
                        Case CardsIndex.RedSalzburg, CardsIndex.RedLinz
                            blue3 = True
                        Case CardsIndex.PurpleCarlsruhe, CardsIndex.PurpleFreiburg, CardsIndex.PurpleMannheim
                            purple = True
                        Case CardsIndex.GreyAugsburg To CardsIndex.GreyWursburg
                            grey = True
                        Case CardsIndex.GreenSigmaringen
                            green = True
                        Case CardsIndex.GreenUlm, CardsIndex.GreenStuttgart
                            green2 = True
                        Case CardsIndex.DarkGreyLodz
                            blue = True
                        Case CardsIndex.BlueZurich, CardsIndex.BlueBasel
                            purple2 = True
                        Case CardsIndex.BlueInnsbruck
                            blue2 = True
                    End Select
                End If
            Next
        Next

        ' Every flag must be true. Missing any one of them, for example having no house in
        ' Innsbruck, withholds the chip.
        If red And blue3 And purple And grey And green2 And green And blue And purple2 And blue2 Then
            Dim ChipIndex As Integer = 0
            For i = 0 To ChipsIndex.EachProvince - 1
                ChipIndex += ChipLegend(i).Length
            Next

            For i = 0 To ChipLegend(ChipsIndex.EachProvince).Length - 1
                If ChipLegend(ChipsIndex.EachProvince)(i) > -1 Then
                    bonus.points = ChipLegend(ChipsIndex.EachProvince)(i)
                    bonus.type = ChipsIndex.EachProvince
                    bonus.imageOffset = ChipIndex
                    ChipLegend(ChipsIndex.EachProvince)(i) = -1
                    Exit For
                End If

                ChipIndex += 1
            Next
        End If

        Return bonus
    End Function

    ''' <summary>
    ''' Appends a real chip to the current player's chip array and writes the array back to Tag. It
    ''' shows the chip on the open panel and logs a line such as "&lt;name&gt; received bonus chip:
    ''' Grey(5)". Chips of type None are dropped silently.
    ''' </summary>
    Private Sub AddBonusChip(ByVal bonus As Chip)

        If bonus.type <> ChipsIndex.None Then
            Dim ScorePoints() As Chip = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Tag
            Dim chipindex As Integer = ScorePoints.Length
            ReDim Preserve ScorePoints(chipindex)
            ScorePoints(chipindex) = bonus
            AddBonusChipToScorePanel(PlayerTurn, bonus.imageOffset)
            PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Points).Tag = ScorePoints
            UpdateChipImages()
            AddText(PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Name).Text & " received bonus chip: " & bonus.type.ToString & "(" & bonus.points & ")")
        End If
    End Sub


    ''' <summary>
    ''' A newline goes only between messages, so the log never starts with a blank line. Scrolling
    ''' to TextScroller keeps the newest text in view.
    ''' </summary>
    Private Sub AddText(ByVal msg As String)
        If LabelLog.Text.Length > 0 Then
            LabelLog.Text &= ControlChars.NewLine
        End If
        LabelLog.Text &= msg
        PanelText.ScrollControlIntoView(TextScroller)
        LabelLog.Refresh()
    End Sub

    Private Sub ButtonEndTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEndTurn.Click
        HideButtons()
        DoneScoring()
    End Sub

    Private Sub DoneScoring()
        Stage += 2
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim AboutDialogBox As New AboutBox1
        AboutDialogBox.ShowDialog()
        AboutDialogBox.Dispose()
    End Sub


    ''' <summary>
    ''' Sets the selection flag of a card, adding the card to both parallel arrays if it is not
    ''' listed yet. Both arrays must already exist, even if empty, because their Length is read.
    ''' </summary>
    Private Sub CitySelection(ByVal card As CardsIndex, ByVal enable As Boolean)
        Dim found As Boolean = False
        For x As Integer = 0 To CitiesAvailableForSelection.Length - 1
            If CitiesAvailableForSelection(x) = card Then
                found = True
                CitiesSelectedForPlacing(x) = enable
                Exit For
            End If

        Next

        If Not found Then
            Dim citiesavailable As Integer = CitiesAvailableForSelection.Length
            ReDim Preserve CitiesAvailableForSelection(citiesavailable)
            CitiesAvailableForSelection(citiesavailable) = card
            ReDim Preserve CitiesSelectedForPlacing(citiesavailable)
            CitiesSelectedForPlacing(citiesavailable) = enable
        End If
    End Sub

    ''' <summary>
    ''' The sender's position in PanelCities is taken as its CardsIndex. A DarkSlateGray background
    ''' marks a selected city, so each click flips between selected and not selected.
    ''' </summary>
    Private Sub City_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StuttgartMeeple.Click, SigmaringenMeeple.Click, UlmMeeple.Click, BudweisMeeple.Click, LinzMeeple.Click, PassauMeeple.Click, MunchenMeeple.Click, NurnbergMeeple.Click, RegensburgMeeple.Click, IngolstadtMeeple.Click, AugsburgMeeple.Click, WurzburgMeeple.Click, PilsenMeeple.Click, SalzburgMeeple.Click, InnsbruckMeeple.Click, KemptenMeeple.Click, ZurichMeeple.Click, BaselMeeple.Click, FreiburgMeeple.Click, MannheimMeeple.Click, CarlsruheMeeple.Click, LodzMeeple.Click
        DirectCast(sender, Panel).Refresh()
        Dim index As Integer = PanelCities.Controls.IndexOf(sender)

        If DirectCast(sender, Panel).BackColor = Color.DarkSlateGray Then
            CitySelection(index, False)
            DirectCast(sender, Panel).BackColor = Color.Transparent
        Else
            CitySelection(index, True)
            DirectCast(sender, Panel).BackColor = Color.DarkSlateGray
        End If
        ' The meeples are redrawn and the Done button is rechecked after every toggle, because the
        ' selection count has changed.
        RefreshMeeple()
        EnableOrDisableButtonDonePlacing()

    End Sub

    ''' <summary>
    ''' Each house is drawn with its owner, its slot in the city's list and the city index, so the
    ''' first player to place in a city takes slot 0.
    ''' </summary>
    Private Sub RefreshMeeple()
        ' display meeples previously placed

        For i = 0 To PanelCities.Controls.Count - 1
            Dim CityInfo As City = PanelCities.Controls(i).Tag
            For x = 0 To CityInfo.players.Length - 1
                DrawMeeple(CityInfo.players(x), x, i)
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws house slot of a seat on the background image of the city's map panel, as a box in the
    ''' seat's colour with the seat number, so the houses stay shown whenever the panel repaints.
    ''' </summary>
    Private Sub DrawMeeple(ByVal player As Integer, ByVal slot As Integer, ByVal city As Integer)
        Dim SeatColors() As Color = {Color.Red, Color.RoyalBlue, Color.Gold, Color.LimeGreen}
        Dim CityPanel As Control = PanelCities.Controls(city)
        If CityPanel.BackgroundImage Is Nothing Then CityPanel.BackgroundImage = New Bitmap(CityPanel.Width, CityPanel.Height)

        Dim House As New Rectangle(2 + slot * 16, 2, 14, 14)
        Using Graphic As Graphics = Graphics.FromImage(CityPanel.BackgroundImage), SeatBrush As New SolidBrush(SeatColors(player))
            Graphic.FillRectangle(SeatBrush, House)
            Graphic.DrawRectangle(Pens.Black, House)
            Graphic.DrawString(CStr(player + 1), SystemFonts.DefaultFont, Brushes.Black, House.X + 2, House.Y)
        End Using
        CityPanel.Invalidate()
    End Sub

    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        RefreshMeeple()
    End Sub

    ''' <summary>
    ''' Preselects every offered city that lacks the current player's house. Only human players get
    ''' enabled, highlighted panels to click; for other players the cities are just marked selected.
    ''' </summary>
    Private Sub SetupMeeplePlacing()
        ' turn meeples highlighting on for those that can place meeples, showing all meeples previously placed, and activate the button to indicate when all meeples have been placed
        ' Dont highlight those that already have meeples from the same player

        For i = 0 To CitiesAvailableForSelection.Length - 1
            Dim CityInfo As City = PanelCities.Controls(CitiesAvailableForSelection(i)).Tag
            Dim found As Boolean = False

            For x = 0 To CityInfo.players.Length - 1
                If CityInfo.players(x) = PlayerTurn Then
                    found = True
                End If
            Next

            If Not found Then
                If PlayerOptions(PlayerTurn).Type = Options.PlayerType.Human Then
                    PanelCities.Controls(CitiesAvailableForSelection(i)).Enabled = True
                    PanelCities.Controls(CitiesAvailableForSelection(i)).BackColor = Color.DarkSlateGray
                    DirectCast(PanelCities.Controls(CitiesAvailableForSelection(i)), Panel).BorderStyle = BorderStyle.Fixed3D
                End If
                CitySelection(CitiesAvailableForSelection(i), True)
            End If
        Next

        RefreshMeeple()
        EnableOrDisableButtonDonePlacing()
    End Sub

    ''' <summary>
    ''' Keeps the Done button enabled while the number selected does not exceed the houses left, and
    ''' the selection either lies wholly in one group or has no two cities in the same group.
    ''' </summary>
    Private Sub EnableOrDisableButtonDonePlacing()
        ' The button is enabled when the player has the number of meeples selected for placement OR
        ' the meeples are being placed in a southern and northern pattern - no more meeples in a row or column

        ' First check to see if we have the correct number of meeples selected
        Dim HousesLeft As Integer = PanelPlayers.Controls(PlayerTurn).Controls(PlayerInfo.Houses).Text
        Dim Count As Integer = 0
        For i = 0 To CitiesAvailableForSelection.Length - 1
            If CitiesSelectedForPlacing(i) Then
                Count += 1
            End If
        Next
        ' Each selected city is mapped to a group number from 0 to 8, the same pairings used by
        ' SelectBonusOneInEachRegionChip.
        Dim Column2Select() As Integer = New Integer(-1) {} ' create an array of zero length

        For i = 0 To CitiesAvailableForSelection.Length - 1
            If CitiesSelectedForPlacing(i) Then
                Dim x As Integer = Column2Select.Length
                ReDim Preserve Column2Select(x)
                Select Case CitiesAvailableForSelection(i)
                    Case CardsIndex.RedBudweis, CardsIndex.RedPilsen
                        Column2Select(x) = 0
                    Case CardsIndex.RedLinz, CardsIndex.RedSalzburg
                        Column2Select(x) = 1
                    Case CardsIndex.PurpleCarlsruhe, CardsIndex.PurpleFreiburg, CardsIndex.PurpleMannheim
                        Column2Select(x) = 2
                    Case CardsIndex.GreyAugsburg To CardsIndex.GreyWursburg
                        Column2Select(x) = 3
                    Case CardsIndex.GreenSigmaringen
                        Column2Select(x) = 4
                    Case CardsIndex.GreenStuttgart, CardsIndex.GreenUlm
                        Column2Select(x) = 5
                    Case CardsIndex.DarkGreyLodz
                        Column2Select(x) = 6
                    Case CardsIndex.BlueBasel, CardsIndex.BlueZurich
                        Column2Select(x) = 7
                    Case CardsIndex.BlueInnsbruck
                        Column2Select(x) = 8
                End Select
            End If
        Next

        Dim ColumnEqual As Boolean = True
        Dim Row As Boolean = True

        ' ColumnEqual stays true only if every group equals the first. Row turns false if any two
        ' cities share a group. For example, Basel and Zurich (7, 7) enable the button; Basel,
        ' Zurich and Lodz (7, 7, 6) disable it. An empty selection enables it.
        For x = 0 To Column2Select.Length - 1
            If Not Column2Select(x) = Column2Select(0) Then ColumnEqual = False

            For i = x + 1 To Column2Select.Length - 1
                If Column2Select(x) = Column2Select(i) Then Row = False
            Next
        Next

        ' Enable button if the meeple being placed are all in a column, are not all in a row and the player has the correct number of meeples
        ButtonDonePlacing.Enabled = If(Count > HousesLeft OrElse (Not ColumnEqual AndAlso Not Row), False, True)
    End Sub

    Private Sub ButtonDonePlacing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDonePlacing.Click
        HideButtons()
        DonePlacingRoutes()
    End Sub

    ''' <summary>
    ''' Places a house in every selected city, in array order, before handing over the turn. The
    ''' bonus checks therefore run once per house placed.
    ''' </summary>
    Private Sub DonePlacingRoutes()
        ' Add the meeples selected at this location
        For i = 0 To CitiesAvailableForSelection.Length - 1
            If CitiesSelectedForPlacing(i) Then
                AddMeeple(CitiesAvailableForSelection(i))
            End If
        Next
        NextTurn()
    End Sub

    ''' <summary>
    ''' Builds a floating chip panel over the map for the clicked player's seat. The seat is read
    ''' from the label's parent Tag. The panel's position adds the offsets of the label, its parent
    ''' and its grandparent, so the panel lands near the label.
    ''' </summary>
    Private Sub LabelPlayerPoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPlayerPoints1.Click, LabelPlayerPoints2.Click, LabelPlayerPoints3.Click, LabelPlayerPoints4.Click
        ' show score & Victory points
        Dim seat As Integer = CType(sender, Control).Parent.Tag
        Dim chips() As Chip = PanelPlayers.Controls(seat).Controls(PlayerInfo.Points).Tag

        ' create new score panel
        Dim PointsPanel As New Panel
        With PointsPanel
            .Size = New Size(120, 120)
            .Location = New Point(CType(sender, Control).Location.X + CType(sender, Control).Parent.Location.X + CType(sender, Control).Parent.Parent.Location.X - 5, CType(sender, Control).Location.Y + CType(sender, Control).Parent.Location.Y + CType(sender, Control).Parent.Parent.Location.Y - 10)
        End With

        Dim CloseScorePanel As New Label
        With CloseScorePanel
            .Size = New Size(17, 17)
            .TextAlign = ContentAlignment.TopRight
            .Text = "x"
            .FlatStyle = FlatStyle.Flat
            .BorderStyle = BorderStyle.FixedSingle
            AddHandler .Click, AddressOf ButtonCloseScorePanel_Click
            .Location = New Point(PointsPanel.Width - .Width, 0)
        End With


        Dim chippanel As New Panel
        With chippanel
            .Dock = DockStyle.Bottom
            .AutoScroll = True
            .Height = PointsPanel.Height - CloseScorePanel.Height
            .BackColor = Color.WhiteSmoke
        End With

        ' The chip panel is added first so that it is Controls(0), which AddBonusChipToScorePanel
        ' relies on. The panel is also registered in ScorePanels before chips are added, because
        ' that method exits for an unregistered seat.
        PointsPanel.Controls.Add(chippanel)
        PointsPanel.Controls.Add(CloseScorePanel)
        ScorePanels(seat) = PointsPanel


        Map1.Controls.Add(PointsPanel)
        PointsPanel.BringToFront()

        For i = 0 To chips.Length - 1
            AddBonusChipToScorePanel(seat, chips(i).imageOffset)
        Next
    End Sub

    ''' <summary>
    ''' The imageOffset argument is an index into ImageListChips. Pictures are laid out three per
    ''' row at three-quarter size. For example, the fifth chip (count 4) goes to column 1, row 1.
    ''' </summary>
    Private Sub AddBonusChipToScorePanel(ByVal seat As Integer, ByVal imageOffset As Integer)
        If IsNothing(ScorePanels(seat)) Then Exit Sub

        Dim chipimage As New PictureBox
        Dim chipcount As Integer = ScorePanels(seat).Controls(0).Controls.Count
        With chipimage
            .Size = New Size(ImageListChips.ImageSize.Width * 0.75, ImageListChips.ImageSize.Height * 0.75)
            .Location = New Point((chipcount Mod 3) * chipimage.Width, chipimage.Height * Int(chipcount / 3))
        End With
        chipimage.Image = ImageListChips.Images(imageOffset)
        chipimage.Refresh()
        chipimage.SizeMode = PictureBoxSizeMode.StretchImage
        ScorePanels(seat).Controls(0).Controls.Add(chipimage)
    End Sub

    ''' <summary>
    ''' The close label's parent is the floating panel itself.
    ''' </summary>
    Private Sub ButtonCloseScorePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctrl As Panel = CType(sender, Control).Parent
        CloseScorePanel(ctrl)
    End Sub

    ''' <summary>
    ''' Disposes the panel, which takes it off the map, and clears every ScorePanels entry pointing
    ''' at it, so later chips are not added to a closed panel.
    ''' </summary>
    Private Sub CloseScorePanel(ByVal ctrl As Panel)
        If IsNothing(ctrl) Then Exit Sub

        ctrl.Dispose()

        'ScorePanels
        For i As Integer = 0 To ScorePanels.Length - 1
            If ScorePanels(i) Is ctrl Then
                ScorePanels(i) = Nothing
            End If
        Next
    End Sub

    ''' <summary>
    ''' Empties the control as Controls.Clear does, but disposes each child, so the pictures and
    ''' panels taken off the board give back their window handles.
    ''' </summary>
    Private Sub ClearAndDispose(ByVal owner As Control)
        While owner.Controls.Count > 0
            owner.Controls(0).Dispose()
        End While
    End Sub

    Private Sub RulesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RulesToolStripMenuItem.Click
        Dim Rules As New FormRules
        Rules.Show()
    End Sub

End Class
