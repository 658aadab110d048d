''' <summary>
''' Lets the user choose local or networked play and, for each of four players, a name, a seat and
''' human or computer control, then stores those choices as numbered key/value entries in an XML
''' config file. The constructor builds the controls and calls LoadGameInformation, which starts
''' from built-in defaults, applies saved values, resolves clashing seats and fills the boxes.
''' SetupAvailableSeatNumbers then limits each seat box to the seats still free. The players array
''' is the shared state: the seat boxes' handler updates it as choices change, ButtonStart_Click
''' rebuilds it from all the controls, saves it and closes with OK, and callers read it through the
''' default Item property along with Game and ConnectionValue.
''' </summary>
Public Class Options

    Public Enum PlayerType
        Human
        Computer
    End Enum

    ''' <summary>
    ''' None (-1) through Random (4) are saved as their numbers, and LoadGameInformation accepts
    ''' only that range back.
    ''' </summary>
    Public Enum SeatNumber
        None = -1
        First
        Second
        Third
        Fourth
        Random
    End Enum

    ''' <summary>
    ''' Game casts the network box's SelectedIndex to this type, so the order Local, Host, Remote
    ''' must match that box's item order.
    ''' </summary>
    Public Enum GameType
        Local
        Host
        Remote
    End Enum

    Public Structure PlayerInformation
        Dim Seat As SeatNumber
        Dim Name As String
        Dim Type As PlayerType
    End Structure


    ''' <summary>
    ''' Holds the port number in Host mode or the remote address in Remote mode, as filled in by
    ''' ComboBoxNetwork_SelectedIndexChanged, and is returned as typed without parsing.
    ''' </summary>
    Public ReadOnly Property ConnectionValue() As String
        Get
            Return TextBoxHostPort.Text
        End Get
    End Property

    ''' <summary>
    ''' With no selection SelectedIndex is -1, which matches no GameType member.
    ''' </summary>
    Public ReadOnly Property Game() As GameType
        Get
            Return ComboBoxNetwork.SelectedIndex
        End Get
    End Property


    ''' <summary>
    ''' Default property, so callers can write options(i); indices 0 to 3 are valid, an index above
    ''' 3 throws, and a negative one falls through and yields an empty PlayerInformation (Seat
    ''' First, Type Human, Name Nothing).
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As PlayerInformation
        Get
            If index > -1 Then
                Return players(index)
            End If
        End Get
    End Property


    ''' <summary>
    ''' One entry per player, index 0 to 3, matching the order of the inputs in each panel and the
    ''' Tag on each seat box.
    ''' </summary>
    Private players(3) As PlayerInformation
    ''' <summary>
    ''' Reads and writes appSettings add entries in an XML config file, reloading the file on every
    ''' call so each read sees the last save.
    ''' </summary>
    Private Class ClassAppSettings

        Dim _configFileName As String
        Dim _configFileDirectory As String
        ''' <summary>
        ''' Shared, so each new instance overwrites it, and GetSetting and SaveSetting on any
        ''' instance use the most recently built path.
        ''' </summary>
        Public Shared filePath As String

        ''' <summary>
        ''' Empty arguments select the executable's own .config file name and directory.
        ''' </summary>
        Sub New(Optional ByVal name As String = "", Optional ByVal path As String = "")
            _configFileName = name
            _configFileDirectory = path
            InitializeConfigFile()
        End Sub

        Private Sub InitializeConfigFile()
            Dim exePath = Application.ExecutablePath & ".config"

            If _configFileName.Length = 0 Then
                _configFileName = IO.Path.GetFileName(exePath)
            End If
            If _configFileDirectory.Length = 0 Then
                _configFileDirectory = IO.Path.GetDirectoryName(exePath)
            End If
            filePath = _configFileDirectory & "\" & _configFileName

            ' A missing file is created with an empty appSettings section so later loads and
            ' lookups find the expected structure.
            If (Not IO.File.Exists(filePath)) Then
                Dim sw As New IO.StreamWriter(IO.File.Open(filePath, IO.FileMode.Create))
                sw.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
                sw.WriteLine("<configuration>")
                sw.WriteLine("  <appSettings>")
                sw.WriteLine("    <!--   User application and configured property settings go here.-->")
                sw.WriteLine("    <!--   Example: <add key=""settingName"" value=""settingValue""/> -->")
                sw.WriteLine("  </appSettings>")
                sw.WriteLine("</configuration>")
                sw.Close()
            End If

        End Sub

        ''' <summary>
        ''' Returns the value attribute of the add element whose key matches, or Nothing when there
        ''' is no such element; callers treat Nothing as "keep the default".
        ''' </summary>
        Function GetSetting(ByVal key As String) As String

            Dim xmlDoc As New Xml.XmlDocument
            ' No external resources are resolved while the file loads.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(filePath)

            Dim appNode As Xml.XmlNode
            appNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]")
            If Not appNode Is Nothing Then
                Return appNode.Attributes.GetNamedItem("value").Value
            End If
            Return Nothing
        End Function

        ''' <summary>
        ''' Updates an existing entry in place or appends a new add element, creating appSettings
        ''' under configuration if needed, then rewrites the whole file. A document without a
        ''' configuration root makes the append fail, which is reported as "Could not set value"
        ''' with the cause attached.
        ''' </summary>
        Sub SaveSetting(ByVal key As String, ByVal value As String)

            Dim xmlDoc As New Xml.XmlDocument
            xmlDoc.XmlResolver = Nothing

            xmlDoc.Load(filePath)
            'get the appSetting node
            Dim appNode As Xml.XmlElement
            appNode = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings/add[@key=""" & key & """]")
            If Not appNode Is Nothing Then
                'set the value attribute if found
                appNode.Attributes.GetNamedItem("value").Value = value
            Else
                'create a new node
                appNode = xmlDoc.CreateElement("add")
                appNode.SetAttribute("key", key)
                appNode.SetAttribute("value", value)
                Dim config As Xml.XmlNode
                config = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                If Not config Is Nothing Then
                    config.AppendChild(appNode)
                Else
                    Try
                        config = xmlDoc.DocumentElement.SelectSingleNode("/configuration")
                        config.AppendChild(xmlDoc.CreateElement("appSettings"))
                        config = xmlDoc.DocumentElement.SelectSingleNode("/configuration/appSettings")
                        config.AppendChild(appNode)
                    Catch ex As Exception
                        Throw New Exception("Could not set value", ex)
                    End Try
                End If
            End If
            xmlDoc.Save(filePath)
        End Sub
    End Class

    ''' <summary>
    ''' Host and Remote show the port/address box with a default value and lock the player group;
    ''' Local, or any other index, hides the box and re-enables the group.
    ''' </summary>
    Private Sub ComboBoxNetwork_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxNetwork.SelectedIndexChanged
        LabelPort.Visible = True
        TextBoxHostPort.Visible = True
        GroupBoxPlayers.Enabled = False
        Select Case ComboBoxNetwork.SelectedIndex
            Case 1 : 'Host 
                LabelPort.Text = "Port Number"
                TextBoxHostPort.Text = "11099"
            Case 2 : 'Remote
                LabelPort.Text = "Remote Address"
                TextBoxHostPort.Text = "127.0.0.1:11099"
            Case Else : 'Local
                LabelPort.Visible = False
                TextBoxHostPort.Visible = False
                GroupBoxPlayers.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the players array from the panels, relying on each panel holding its four inputs as
    ''' Controls(0) to Controls(3) ahead of its label. Box texts are parsed as enum member names; an
    ''' empty seat falls back to Random and an empty type to Human.
    ''' </summary>
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        For x As Integer = 0 To 3
            players(x).Name = DirectCast(PanelName.Controls(x), TextBox).Text
            If DirectCast(PanelSeat.Controls(x), ComboBox).SelectedItem = "" Then
                players(x).Seat = SeatNumber.Random
            Else
                players(x).Seat = [Enum].Parse(GetType(SeatNumber), DirectCast(PanelSeat.Controls(x), ComboBox).SelectedItem)
            End If
            If DirectCast(PanelType.Controls(x), ComboBox).SelectedItem = "" Then
                players(x).Type = PlayerType.Human
            Else
                players(x).Type = [Enum].Parse(GetType(PlayerType), DirectCast(PanelType.Controls(x), ComboBox).SelectedItem)
            End If
        Next

        ' Saved before closing so the next dialog starts from these choices.
        SaveGameInformation()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' InitializeComponent must run first because LoadGameInformation writes into the controls it
    ''' creates, replacing the designer's sample texts.
    ''' </summary>
    Sub New()

        InitializeComponent()

        LoadGameInformation()

    End Sub

    ''' <summary>
    ''' Applies the defaults, then the saved values, then resolves clashing seats before filling the
    ''' controls.
    ''' </summary>
    Private Sub LoadGameInformation()
        'Init default
        players(0).Name = "Anna"
        players(1).Name = "Bella"
        players(2).Name = "Clara"
        players(3).Name = "Dora"

        players(0).Seat = SeatNumber.First
        players(1).Seat = SeatNumber.Second
        players(2).Seat = SeatNumber.Random
        players(3).Seat = SeatNumber.None

        players(0).Type = PlayerType.Human
        players(1).Type = PlayerType.Computer
        players(2).Type = PlayerType.Computer
        players(3).Type = PlayerType.Computer

        Dim settings As New ClassAppSettings
        Dim temp As String
        'Load saved values
        For x As Integer = 0 To 3
            temp = settings.GetSetting("Player" & x & "Name")
            If Not IsNothing(temp) Then players(x).Name = temp
            temp = settings.GetSetting("Player" & x & "Seat")
            ' Non-numeric text, or values outside -1..4 for seats or 0..1 for types, leaves the
            ' default in place.
            If Not IsNothing(temp) AndAlso IsNumeric(temp) AndAlso CInt(temp) >= -1 AndAlso CInt(temp) <= 4 Then players(x).Seat = CType(CInt(temp), SeatNumber)
            temp = settings.GetSetting("Player" & x & "Type")
            If Not IsNothing(temp) AndAlso IsNumeric(temp) AndAlso CInt(temp) >= 0 AndAlso CInt(temp) <= 1 Then players(x).Type = CType(CInt(temp), PlayerType)
        Next

        'Setup gui values
        Dim seats As SeatNumber() = [Enum].GetValues(GetType(SeatNumber))
        ' Counts how many players claim each seat, indexed by the seat's position in the GetValues
        ' array rather than by its numeric value.
        Dim seatUsage(seats.Length - 1) As Integer
        Dim seat As Integer
        For x As Integer = 0 To players.Length - 1
            seat = -1
            For y As Integer = 0 To seats.Length - 1
                If seats(y) = players(x).Seat Then
                    seat = y
                    Exit For
                End If
            Next
            ' None may be held by two players and each numbered seat by one; later claimants
            ' become Random, which is never limited. For example, if players 0 and 2 both load
            ' First, player 2 is switched to Random.
            Select Case players(x).Seat
                Case SeatNumber.None
                    If seatUsage(seat) < 2 Then
                        seatUsage(seat) += 1
                    Else
                        players(x).Seat = SeatNumber.Random
                    End If
                Case SeatNumber.First, SeatNumber.Second, SeatNumber.Third, SeatNumber.Fourth
                    If seatUsage(seat) < 1 Then
                        seatUsage(seat) += 1
                    Else
                        players(x).Seat = SeatNumber.Random
                    End If
            End Select

        Next

        ' Seat boxes are filled by SetupAvailableSeatNumbers, which also selects each player's
        ' seat.
        For x As Integer = 0 To 3
            DirectCast(PanelName.Controls(x), TextBox).Text = players(x).Name
            DirectCast(PanelType.Controls(x), ComboBox).SelectedItem = players(x).Type.ToString
        Next

        SetupAvailableSeatNumbers()

    End Sub

    ''' <summary>
    ''' Seat and Type go through VB's enum-to-string conversion, which yields the number, so Random
    ''' is saved as 4, the form LoadGameInformation parses back.
    ''' </summary>
    Private Sub SaveGameInformation()
        Dim settings As New ClassAppSettings
        For x As Integer = 0 To 3
            settings.SaveSetting("Player" & x & "Name", players(x).Name)
            settings.SaveSetting("Player" & x & "Seat", players(x).Seat)
            settings.SaveSetting("Player" & x & "Type", players(x).Type)
        Next
    End Sub

    ''' <summary>
    ''' Set while SetupAvailableSeatNumbers rebuilds the seat boxes, whose Clear and SelectedItem
    ''' changes raise SelectedIndexChanged; the handler ignores those events so it does not recurse.
    ''' </summary>
    Private changing As Boolean = False

    ''' <summary>
    ''' Tag holds the player index as text. A real seat choice rebuilds every seat list so that seat
    ''' disappears from the others, while an empty choice only records Random.
    ''' </summary>
    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged
        If changing Then Exit Sub

        If DirectCast(sender, ComboBox).SelectedItem = "" Then
            players(CInt(DirectCast(sender, ComboBox).Tag)).Seat = SeatNumber.Random
        Else
            players(CInt(DirectCast(sender, ComboBox).Tag)).Seat = [Enum].Parse(GetType(SeatNumber), DirectCast(sender, ComboBox).SelectedItem)
            SetupAvailableSeatNumbers()
        End If
    End Sub

    ''' <summary>
    ''' Starts from a pool of ten seat slots (two None, one each of First to Fourth, four Random),
    ''' lets each player use up the slot matching its seat, and offers each box the seats still free
    ''' plus its own.
    ''' </summary>
    Private Sub SetupAvailableSeatNumbers()
        changing = True

        Try

            Dim seats() As SeatNumber = Nothing
            ReDim seats(9)

            seats(0) = SeatNumber.None
            seats(1) = SeatNumber.None
            seats(2) = SeatNumber.First
            seats(3) = SeatNumber.Second
            seats(4) = SeatNumber.Third
            seats(5) = SeatNumber.Fourth
            seats(6) = SeatNumber.Random
            seats(7) = SeatNumber.Random
            seats(8) = SeatNumber.Random
            seats(9) = SeatNumber.Random


            For x As Integer = 0 To players.Length - 1
                For y As Integer = 0 To seats.Length - 1
                    If players(x).Seat = seats(y) Then
                        ' 999 matches no SeatNumber, which marks the slot as taken. Example:
                        ' players on First, Second, Random and None leave one None, Third, Fourth
                        ' and three Random free, so player 0 is offered First, Third, Fourth,
                        ' Random and None.
                        seats(y) = 999
                        Exit For
                    End If
                Next
            Next

            For x As Integer = 0 To 3
                DirectCast(PanelSeat.Controls(x), ComboBox).Items.Clear()
                Dim seatValues() As SeatNumber = [Enum].GetValues(GetType(SeatNumber))
                Dim add As Boolean
                For y As Integer = 0 To seatValues.Length - 1
                    ' The player's own seat is always listed even though its slot was used up, so
                    ' the current selection stays valid.
                    add = (seatValues(y) = players(x).Seat)
                    For z As Integer = 0 To seats.Length - 1
                        If seats(z) = seatValues(y) Then add = True
                    Next
                    If add Then DirectCast(PanelSeat.Controls(x), ComboBox).Items.Add(seatValues(y).ToString)
                Next

                ' Selecting by name restores the player's seat in the newly filled list.
                DirectCast(PanelSeat.Controls(x), ComboBox).SelectedItem = players(x).Seat.ToString

            Next
        Finally
            ' Reset in Finally so an exception does not leave the seat handler disabled for good.
            changing = False
        End Try
    End Sub

End Class
