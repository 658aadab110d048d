Imports System.Reflection

''' <summary>
''' Drives the main window as a user would: its controls and handlers, the private ones through
''' reflection, and modal windows answered from inside their modal loop.
''' </summary>
Friend Module Driver

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Function OpenBoard() As Form1
        Dim Board As New Form1
        Board.Show()
        Return Board
    End Function

    ''' <summary>Calls a method of the form by name; overloads are told apart by the arguments.</summary>
    Function Run(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().InvokeMember(name, Members Or BindingFlags.InvokeMethod, Nothing, target, args)
    End Function

    ''' <summary>Reads a field or property of the form by name.</summary>
    Function Read(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().InvokeMember(name, Members Or BindingFlags.GetField Or BindingFlags.GetProperty, Nothing, target, Nothing)
    End Function

    Sub Write(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().InvokeMember(name, Members Or BindingFlags.SetField Or BindingFlags.SetProperty, Nothing, target, New Object() {value})
    End Sub

    ''' <summary>A card of the form's own CardsIndex enum, such as Card("RedLinz").</summary>
    Function Card(ByVal name As String) As Object
        Return [Enum].Parse(GetType(Form1).GetNestedType("CardsIndex", BindingFlags.NonPublic), name)
    End Function

    ''' <summary>A CardsIndex array, as the form keeps hands and routes.</summary>
    Function Cards(ByVal ParamArray names() As String) As Array
        Dim Result As Array = Array.CreateInstance(GetType(Form1).GetNestedType("CardsIndex", BindingFlags.NonPublic), names.Length)
        For I As Integer = 0 To names.Length - 1
            Result.SetValue(Card(names(I)), I)
        Next
        Return Result
    End Function

    Function Names(ByVal values As IEnumerable) As String
        Dim Result As New List(Of String)
        For Each Value As Object In values
            Result.Add(Value.ToString)
        Next
        Return String.Join(",", Result)
    End Function

    Function Stage(ByVal board As Form1) As String
        Return Read(board, "Stage").ToString
    End Function

    ''' <summary>A child of a seat's panel: 0 name, 1 hand, 2 route, 3 coach, 4 houses, 5 points.</summary>
    Function Seat(ByVal board As Form1, ByVal player As Integer, ByVal child As Integer) As Control
        Return board.PanelPlayers.Controls(player).Controls(child)
    End Function

    ''' <summary>Raises a control's Click as a mouse click would.</summary>
    Sub ClickOn(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks the current player's hand card showing that card.</summary>
    Sub ClickHandCard(ByVal board As Form1, ByVal name As String)
        For Each Picture As Control In board.PanelHandCards.Controls
            If Picture.Tag.ToString = name Then
                ClickOn(Picture)
                Exit Sub
            End If
        Next
        Throw New ArgumentException(name & " is not in the hand")
    End Sub

    ''' <summary>Lays the card face up in the first slot and takes it from there.</summary>
    Sub Take(ByVal board As Form1, ByVal name As String)
        board.PictureBoxDraw1.Tag = Card(name)
        ClickOn(board.PictureBoxDraw1)
    End Sub

    ''' <summary>The current player's draw and play: two cards taken face up, one played at an end.</summary>
    Sub DrawTwoAndPlay(ByVal board As Form1, ByVal first As String, ByVal second As String, ByVal played As String, ByVal routeEnd As Panel)
        Take(board, first)
        Take(board, second)
        ClickHandCard(board, played)
        ClickOn(routeEnd)
    End Sub

    ''' <summary>Lays the same card in all six face-up slots.</summary>
    Sub LayFaceUp(ByVal board As Form1, ByVal name As String)
        For Each FaceUp As PictureBox In board.PanelDisplayCards.Controls
            FaceUp.Tag = Card(name)
        Next
    End Sub

    ''' <summary>Gives the current player cards as draws do, leaving this turn's draws still to come.</summary>
    Sub Deal(ByVal board As Form1, ByVal ParamArray names() As String)
        For Each Name As String In names
            Run(board, "AddCardToHand", Card(Name))
            Write(board, "CardsDrawn", 0)
        Next
    End Sub

    ''' <summary>
    ''' Answers the next shown window of type T, or with typeName the next window whose type has
    ''' that name, from a timer that ticks inside the modal loop.
    ''' </summary>
    Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T), Optional ByVal typeName As String = Nothing)
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  For I As Integer = 0 To Application.OpenForms.Count - 1
                                      Dim Shown As Form = Application.OpenForms(I)
                                      If Shown.Visible AndAlso TypeOf Shown Is T AndAlso (typeName Is Nothing OrElse Shown.GetType().Name = typeName) Then
                                          Poll.Stop()
                                          answer(DirectCast(Shown, T))
                                          Exit For
                                      End If
                                  Next
                              End Sub
        Poll.Start()
    End Sub

    ''' <summary>Answers the next message box with the button of that text.</summary>
    Sub AnswerMessageBox(ByVal buttonText As String)
        WhenShown(Of Form)(Sub(Box)
                               For Each Choice As Control In Box.Controls
                                   If TypeOf Choice Is Button AndAlso Choice.Text.Replace("&", "") = buttonText Then DirectCast(Choice, Button).PerformClick()
                               Next
                           End Sub, "MessageBoxForm")
    End Sub

    ''' <summary>
    ''' Game > New, answering the Options dialog: the four players are Anna, Bella, Clara and Dora,
    ''' with the given types ("Human" or "Computer") and seats ("First" .. "Fourth", "Random",
    ''' "None").
    ''' </summary>
    Sub NewGame(ByVal board As Form1, ByVal types() As String, ByVal seats() As String)
        WhenShown(Of Options)(Sub(Dialog)
                                  Dim PlayerNames() As String = {"Anna", "Bella", "Clara", "Dora"}
                                  For I As Integer = 0 To 3
                                      Dialog.PanelName.Controls(I).Text = PlayerNames(I)
                                      DirectCast(Dialog.PanelType.Controls(I), ComboBox).SelectedItem = types(I)
                                      DirectCast(Dialog.PanelSeat.Controls(I), ComboBox).SelectedItem = "Random"
                                  Next
                                  For I As Integer = 0 To 3
                                      DirectCast(Dialog.PanelSeat.Controls(I), ComboBox).SelectedItem = seats(I)
                                  Next
                                  Dialog.ButtonStart.PerformClick()
                              End Sub)
        board.NewToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>A game of Anna, a human in the first seat, against Bella, a computer in the second.</summary>
    Function AnnaAgainstBella() As Form1
        Dim Board As Form1 = OpenBoard()
        NewGame(Board, {"Human", "Computer", "Computer", "Computer"}, {"First", "Second", "None", "None"})
        Return Board
    End Function

End Module

''' <summary>
''' The tests run one after another in one collection, and the config file that the Options dialog
''' saves into (the test host's own) is put back as it was when they end.
''' </summary>
<CollectionDefinition("Board")>
Public Class BoardCollection
    Implements ICollectionFixture(Of SavedConfig)
End Class

Public Class SavedConfig
    Implements IDisposable

    Public Shared ReadOnly FilePath As String = Application.ExecutablePath & ".config"
    Private ReadOnly Saved As Byte()

    Public Sub New()
        If IO.File.Exists(FilePath) Then Saved = IO.File.ReadAllBytes(FilePath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Saved Is Nothing Then IO.File.Delete(FilePath) Else IO.File.WriteAllBytes(FilePath, Saved)
    End Sub
End Class
