Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Per-player coach, house and point labels, again suffixed 1 to 4.
    ''' </summary>
    Friend WithEvents LabelPlayerCoach1 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerCoach2 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerCoach3 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerCoach4 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerHouses1 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerHouses2 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerHouses3 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerHouses4 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerPoints1 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerPoints2 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerPoints3 As System.Windows.Forms.Label
    Friend WithEvents LabelPlayerPoints4 As System.Windows.Forms.Label
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelCities As System.Windows.Forms.Panel
    ''' <summary>
    ''' One marker panel per city, 22 in all, matching the 22 rows of CardLinks. The Wurzburg panel
    ''' is spelled differently from CardsIndex.GreyWursburg, so these panels cannot be matched to
    ''' cards by comparing name text.
    ''' </summary>
    Friend WithEvents StuttgartMeeple As System.Windows.Forms.Panel
    Friend WithEvents SigmaringenMeeple As System.Windows.Forms.Panel
    Friend WithEvents UlmMeeple As System.Windows.Forms.Panel
    Friend WithEvents BudweisMeeple As System.Windows.Forms.Panel
    Friend WithEvents LinzMeeple As System.Windows.Forms.Panel
    Friend WithEvents PassauMeeple As System.Windows.Forms.Panel
    Friend WithEvents MunchenMeeple As System.Windows.Forms.Panel
    Friend WithEvents NurnbergMeeple As System.Windows.Forms.Panel
    Friend WithEvents RegensburgMeeple As System.Windows.Forms.Panel
    Friend WithEvents IngolstadtMeeple As System.Windows.Forms.Panel
    Friend WithEvents AugsburgMeeple As System.Windows.Forms.Panel
    Friend WithEvents WurzburgMeeple As System.Windows.Forms.Panel
    Friend WithEvents PilsenMeeple As System.Windows.Forms.Panel
    Friend WithEvents SalzburgMeeple As System.Windows.Forms.Panel
    Friend WithEvents InnsbruckMeeple As System.Windows.Forms.Panel
    Friend WithEvents KemptenMeeple As System.Windows.Forms.Panel
    Friend WithEvents ZurichMeeple As System.Windows.Forms.Panel
    Friend WithEvents BaselMeeple As System.Windows.Forms.Panel
    Friend WithEvents FreiburgMeeple As System.Windows.Forms.Panel
    Friend WithEvents MannheimMeeple As System.Windows.Forms.Panel
    Friend WithEvents CarlsruheMeeple As System.Windows.Forms.Panel
    Friend WithEvents LodzMeeple As System.Windows.Forms.Panel
    ''' <summary>
    ''' ButtonDonePlacing sits with the city markers and with the CitiesSelectedForPlacing selection
    ''' state declared below.
    ''' </summary>
    Friend WithEvents ButtonDonePlacing As System.Windows.Forms.Button
    Friend WithEvents RulesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelBottomLeft As System.Windows.Forms.Panel
    Friend WithEvents PanelText As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both TextScroller and LabelLog are Labels, so they display text and accept no typing.
    ''' </summary>
    Friend WithEvents TextScroller As System.Windows.Forms.Label
    Friend WithEvents LabelLog As System.Windows.Forms.Label

    'array to hold the connections between the provinces/cities
    Private CardLinks()() As CardsIndex = {
        New CardsIndex() {CardsIndex.PurpleFreiburg, CardsIndex.BlueZurich},
        New CardsIndex() {CardsIndex.GreyKempten, CardsIndex.GreyAugsburg, CardsIndex.GreyMunchen, CardsIndex.RedSalzburg},
        New CardsIndex() {CardsIndex.BlueBasel, CardsIndex.PurpleFreiburg, CardsIndex.GreyKempten, CardsIndex.GreenSigmaringen},
        New CardsIndex() {CardsIndex.RedPilsen},
        New CardsIndex() {CardsIndex.PurpleFreiburg, CardsIndex.BlueZurich, CardsIndex.GreyKempten, CardsIndex.GreenStuttgart, CardsIndex.GreenUlm},
        New CardsIndex() {CardsIndex.GreenUlm, CardsIndex.GreenSigmaringen, CardsIndex.PurpleCarlsruhe, CardsIndex.PurpleMannheim, CardsIndex.GreyWursburg, CardsIndex.GreyNurnberg, CardsIndex.GreyIngolstadt},
        New CardsIndex() {CardsIndex.GreenSigmaringen, CardsIndex.GreenStuttgart, CardsIndex.GreyIngolstadt, CardsIndex.GreyAugsburg, CardsIndex.GreyKempten},
        New CardsIndex() {CardsIndex.GreyKempten, CardsIndex.GreenUlm, CardsIndex.BlueInnsbruck, CardsIndex.GreyIngolstadt, CardsIndex.GreyMunchen},
        New CardsIndex() {CardsIndex.GreenStuttgart, CardsIndex.GreenUlm, CardsIndex.GreyNurnberg, CardsIndex.GreyAugsburg, CardsIndex.GreyRegensburg, CardsIndex.GreyMunchen},
        New CardsIndex() {CardsIndex.BlueInnsbruck, CardsIndex.BlueZurich, CardsIndex.GreenSigmaringen, CardsIndex.GreenUlm, CardsIndex.GreyAugsburg},
        New CardsIndex() {CardsIndex.BlueInnsbruck, CardsIndex.RedSalzburg, CardsIndex.GreyAugsburg, CardsIndex.GreyIngolstadt, CardsIndex.GreyPassau, CardsIndex.GreyRegensburg},
        New CardsIndex() {CardsIndex.GreenStuttgart, CardsIndex.RedPilsen, CardsIndex.GreyWursburg, CardsIndex.GreyIngolstadt, CardsIndex.GreyRegensburg},
        New CardsIndex() {CardsIndex.RedLinz, CardsIndex.RedSalzburg, CardsIndex.GreyMunchen, CardsIndex.GreyRegensburg},
        New CardsIndex() {CardsIndex.RedPilsen, CardsIndex.GreyNurnberg, CardsIndex.GreyIngolstadt, CardsIndex.GreyPassau, CardsIndex.GreyMunchen},
        New CardsIndex() {CardsIndex.GreenStuttgart, CardsIndex.PurpleMannheim, CardsIndex.GreyNurnberg},
        New CardsIndex() {CardsIndex.PurpleFreiburg, CardsIndex.PurpleMannheim, CardsIndex.GreenStuttgart},
        New CardsIndex() {CardsIndex.PurpleCarlsruhe, CardsIndex.BlueBasel, CardsIndex.BlueZurich, CardsIndex.GreenSigmaringen},
        New CardsIndex() {CardsIndex.PurpleCarlsruhe, CardsIndex.GreenStuttgart, CardsIndex.GreyWursburg},
        New CardsIndex() {CardsIndex.RedPilsen, CardsIndex.RedLinz},
        New CardsIndex() {CardsIndex.GreyPassau, CardsIndex.RedBudweis, CardsIndex.RedSalzburg},
        New CardsIndex() {CardsIndex.GreyNurnberg, CardsIndex.GreyRegensburg, CardsIndex.RedBudweis, CardsIndex.DarkGreyLodz},
        New CardsIndex() {CardsIndex.BlueInnsbruck, CardsIndex.GreyMunchen, CardsIndex.RedLinz, CardsIndex.GreyPassau}
    }


    'Logistics
    Private DrawPile As New Queue
    ''' <summary>
    ''' DiscardPile starts as Nothing rather than an empty array. Any code that reads its Length or
    ''' loops over it must check for Nothing first, or it will throw before the first discard.
    ''' </summary>
    Private DiscardPile As CardsIndex() = Nothing

    ''' <summary>
    ''' The turn stage begins at TurnStage.Start, so a fresh form is always at the start of a turn.
    ''' </summary>
    Private m_Stage As TurnStage = TurnStage.Start
    ''' <summary>
    ''' Flag that records whether final scoring has already been worked out. It begins False for
    ''' every new form.
    ''' </summary>
    Private FinalScoringCalculated As Boolean = False
    ''' <summary>
    ''' Both selection arrays start empty rather than Nothing, so their Length is 0 and loops over
    ''' them do nothing until a placement fills them.
    ''' </summary>
    Private CitiesAvailableForSelection() As CardsIndex = {}
    Private CitiesSelectedForPlacing() As Boolean = {}
    ''' <summary>
    ''' Assistance defaults to Postmaster. This is a separate field from AssistanceSelected, which
    ''' defaults to None, so the two can hold different values.
    ''' </summary>
    Private Assistance As AssistanceType = AssistanceType.Postmaster
    ''' <summary>
    ''' Per-turn counters, both starting at zero.
    ''' </summary>
    Private CardsPlayed As Integer = 0
    Private CardsDrawn As Integer = 0

    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so within this class this field and the Options
    ''' type are written with the same identifier.
    ''' </summary>
    Private options As Options = Nothing
    ''' <summary>
    ''' The starting value of -1 is not a valid array index. Indexing PlayerOptions or ScorePanels
    ''' with it before the first turn would throw.
    ''' </summary>
    Private m_PlayerTurn As Integer = -1 'Player Turn number is ZERO based so the number is also an index
    ''' <summary>
    ''' PlayerOrder starts empty, with Length 0, until the seating order is set.
    ''' </summary>
    Private PlayerOrder() As Integer = {}
    ''' <summary>
    ''' Exactly four slots, one per possible player, all Nothing at first. An unused seat stays
    ''' Nothing, so code must check each slot before reading from it.
    ''' </summary>
    Private PlayerOptions() As Options.PlayerInformation = New Options.PlayerInformation() {Nothing, Nothing, Nothing, Nothing}

    ''' <summary>
    ''' GameStarted stays False until a game begins. Code can use it to tell a blank board from a
    ''' game in progress.
    ''' </summary>
    Private GameStarted As Boolean = False

    ''' <summary>
    ''' None means no assistant has been picked this turn.
    ''' </summary>
    Private AssistanceSelected As AssistanceType = AssistanceType.None
    ''' <summary>
    ''' AssistanceUsed records whether an assistant's power has been spent this turn. It begins
    ''' False.
    ''' </summary>
    Private AssistanceUsed As Boolean = False
    ''' <summary>
    ''' None means no card is currently chosen.
    ''' </summary>
    Private SelectedCard As CardsIndex = CardsIndex.None

    'References to the main UI controls for some dynamic functions
    Private ScorePanels() As Panel = New Panel() {Nothing, Nothing, Nothing, Nothing}

    ''' <summary>
    ''' The constructor only builds the designer controls. Everything else on the form is set up by
    ''' the field initializers above, which run before this body, so the game state exists before
    ''' any control is created.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly, not during finalization.
        ' components can be Nothing when no components were registered, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form dispose always runs, whether or not components was disposed, so the window
        ' handle and child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class
