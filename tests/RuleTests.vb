''' <summary>
''' Rules the turns rest on: the links between cities, the length chips running out, and the saved
''' options that clash or are out of range.
''' </summary>
<Collection("Board")>
Public Class RuleTests

    <Fact>
    Public Sub EveryLinkBetweenTwoCitiesGoesBothWays()
        ' Each call builds a fresh board through the shared helper, so no state carries over from
        ' other tests in the "Board" collection.
        Dim Board As Form1 = OpenBoard()
        ' The town list is every value of the enum type that Card("None") belongs to, keeping only
        ' values of zero or more, so any member numbered below zero is not checked.
        Dim Towns() As Object = [Enum].GetValues(Card("None").GetType()).Cast(Of Object)().Where(Function(Town) CInt(Town) >= 0).ToArray()

        For Each A As Object In Towns
            ' A town is never linked to itself.
            Assert.False(CBool(Run(Board, "CardsLink", A, A)), A.ToString)
            For Each B As Object In Towns
                ' Every ordered pair is checked, so each link must answer the same from both ends.
                Assert.True(CBool(Run(Board, "CardsLink", A, B)) = CBool(Run(Board, "CardsLink", B, A)), A.ToString & " " & B.ToString)
            Next
        Next
    End Sub

    <Fact>
    Public Sub LengthChipsRunOutToTheNextShorterLengthAndShortRoutesGetNone()
        Dim Board As Form1 = OpenBoard()
        Dim Taken As New List(Of String)

        ' Five requests for length 7 use up the Route7 chips worth 4, 3, 2 and 1, so the fifth
        ' falls back to Route6 worth 3, and a length of 4 gets None worth 0.
        For Each Length As Integer In {7, 7, 7, 7, 7, 4}
            Dim Chip As Object = Run(Board, "SelectBonusLengthChip", Length)
            ' Each chip is written as Type(points) so that the whole sequence is compared as one
            ' string.
            Taken.Add(Chip.type.ToString & "(" & Chip.points & ")")
        Next

        Assert.Equal("Route7(4),Route7(3),Route7(2),Route7(1),Route6(3),None(0)", String.Join(",", Taken))
    End Sub

    <Fact>
    Public Sub SavedSeatsThatClashBecomeRandomAndValuesOutOfRangeKeepTheDefaults()
        Dim Config As New Xml.XmlDocument
        Config.Load(SavedConfig.FilePath)
        Dim Settings As Xml.XmlNode = Config.SelectSingleNode("/configuration/appSettings")
        ' All saved Player entries are removed, so the four written below are the only player
        ' settings the dialog can read.
        For Each Saved As Xml.XmlNode In Settings.SelectNodes("add[starts-with(@key, 'Player')]")
            Settings.RemoveChild(Saved)
        Next
        ' Two players share seat "1", "7" is given as a type, and "x" is not a number.
        For Each Setting As String() In {New String() {"Player0Seat", "1"}, New String() {"Player1Seat", "1"}, New String() {"Player2Type", "7"}, New String() {"Player3Seat", "x"}}
            Dim Entry As Xml.XmlElement = Config.CreateElement("add")
            Entry.SetAttribute("key", Setting(0))
            Entry.SetAttribute("value", Setting(1))
            Settings.AppendChild(Entry)
        Next
        ' The file is saved before the dialog is built, since the assertions expect the new
        ' Options to reflect these values.
        Config.Save(SavedConfig.FilePath)

        Dim Dialog As New Options

        ' "1" yields Second for the first player, the clashing second player turns Random, and the
        ' out-of-range type and seat keep the defaults Computer and None.
        Assert.Equal(Options.SeatNumber.Second, Dialog(0).Seat)
        Assert.Equal(Options.SeatNumber.Random, Dialog(1).Seat)
        Assert.Equal(Options.PlayerType.Computer, Dialog(2).Type)
        Assert.Equal(Options.SeatNumber.None, Dialog(3).Seat)
        Assert.Equal("Random", Dialog.ComboBox2.Text)
    End Sub

End Class
