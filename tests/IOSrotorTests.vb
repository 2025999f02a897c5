Imports TalvaLio

''' <summary>
''' Each test builds a fresh TestRotor, on a form only in the focus test, and checks what the rows
''' show through child controls found by name.
''' </summary>
Public Class IOSrotorTests

    ' Reaches the Protected members that a user's click, key or wheel goes through.
    Friend Class TestRotor
        Inherits IOSrotor

        Function Row(ByVal name As String) As Control
            ' Find also searches nested children because its second argument is True. The first
            ' match is taken, and a name with no match throws IndexOutOfRangeException.
            Return Me.Controls.Find(name, True)(0)
        End Function

        Function Rows() As String
            Return Row("lblA").Text & "," & Row("lblB").Text & "," & Row("lblC").Text
        End Function

        Sub ClickRow(ByVal name As String)
            ' InvokeOnClick raises the child's Click event as a mouse click would, so whatever
            ' handles that row's Click runs without a real pointer.
            Me.InvokeOnClick(Row(name), EventArgs.Empty)
        End Sub

        Sub PressKey(ByVal key As Keys)
            Me.OnKeyDown(New KeyEventArgs(key))
        End Sub

        Sub TurnWheel(ByVal delta As Integer)
            ' Only the delta matters here. KeysAndWheelTurn expects a negative delta to turn
            ' forward and a positive one to turn backward.
            Me.OnMouseWheel(New MouseEventArgs(MouseButtons.None, 0, 0, 0, delta))
        End Sub
    End Class

    Private Function TextRotor(ByVal ParamArray items() As String) As TestRotor
        Dim rotor As New TestRotor
        rotor.ItemType = IOSrotor.enuItemType.Text
        ' CopyTo writes into the rotor's existing ItemText array, which must be at least as long
        ' as the items.
        items.CopyTo(rotor.ItemText, 0)
        ' Setting IniRegister after the items are in place builds the list that the rows show.
        rotor.IniRegister = True
        Return rotor
    End Function

    Private Function Picture(ByVal rotor As TestRotor, ByVal name As String) As Image
        Return DirectCast(rotor.Row(name), PictureBox).Image
    End Function

    <Fact>
    Sub TextRotorShowsFirstItemsAndStopsAtFirstEmptySlot()
        ' The empty fourth slot ends the list, so e never appears, and one forward step wraps a
        ' round to the bottom row.
        Dim rotor = TextRotor("a", "b", "c", "", "e")
        Assert.Equal("a,b,c", rotor.Rows())
        rotor.moveForward()
        Assert.Equal("b,c,a", rotor.Rows())
    End Sub

    <Fact>
    Sub TurningGoesBothWaysAndWraps()
        Dim rotor = TextRotor("a", "b", "c", "d")
        rotor.moveForward()
        Assert.Equal("b,c,d", rotor.Rows())
        rotor.moveBackward()
        Assert.Equal("a,b,c", rotor.Rows())
        rotor.moveBackward()
        ' A backward step from the start wraps the last item, d, onto the top row.
        Assert.Equal("d,a,b", rotor.Rows())
    End Sub

    <Fact>
    Sub KeysAndWheelTurn()
        Dim rotor = TextRotor("a", "b", "c", "d")
        rotor.PressKey(Keys.Oemplus)
        Assert.Equal("b,c,d", rotor.Rows())
        rotor.PressKey(Keys.OemMinus)
        Assert.Equal("a,b,c", rotor.Rows())
        rotor.TurnWheel(-120)
        Assert.Equal("b,c,d", rotor.Rows())
        rotor.TurnWheel(120)
        Assert.Equal("a,b,c", rotor.Rows())
    End Sub

    <Fact>
    Sub PictureRotorShowsAndTurnsImages()
        Dim rotor As New TestRotor
        rotor.ItemType = IOSrotor.enuItemType.Picture
        For i = 0 To 3
            rotor.Image(i) = New Bitmap(4, 4)
        Next
        rotor.IniRegister = True
        ' Assert.Same checks that each row holds the very Bitmap object stored in Image, not
        ' merely an equal picture.
        Assert.Same(rotor.Image(0), Picture(rotor, "picA"))
        Assert.Same(rotor.Image(1), Picture(rotor, "picB"))
        Assert.Same(rotor.Image(2), Picture(rotor, "picC"))
        rotor.moveForward()
        Assert.Same(rotor.Image(3), Picture(rotor, "picC"))
    End Sub

    <Fact>
    Sub SelectorClickReportsTheMiddleItem()
        Dim results As New List(Of Object)
        Dim rotor = TextRotor("a", "b", "c")
        AddHandler rotor.SelectorClicked, Sub(result) results.Add(result)
        rotor.ClickRow("lblB")
        ' Switching to picture mode and rebuilding with IniRegister makes the next middle click
        ' report ImageName(1), pie, rather than the picture.
        rotor.ItemType = IOSrotor.enuItemType.Picture
        rotor.Image(0) = New Bitmap(4, 4)
        rotor.Image(1) = New Bitmap(4, 4)
        rotor.Image(2) = New Bitmap(4, 4)
        rotor.ImageName(1) = "pie"
        rotor.IniRegister = True
        rotor.ClickRow("picB")
        ' picB now holds a Bitmap that is none of the rotor's images. Since results must end with
        ' only b and pie, that click must report nothing.
        DirectCast(rotor.Row("picB"), PictureBox).Image = New Bitmap(4, 4)
        rotor.ClickRow("picB")
        Assert.Equal(New Object() {"b", "pie"}, results.ToArray())
    End Sub

    <Fact>
    Sub AlignmentReachesLabelsInTextModeOnly()
        Dim rotor As New TestRotor
        Dim expected As New Dictionary(Of IOSrotor.enuAlignment, ContentAlignment) From {
            {IOSrotor.enuAlignment.Left, ContentAlignment.MiddleLeft},
            {IOSrotor.enuAlignment.Center, ContentAlignment.MiddleCenter},
            {IOSrotor.enuAlignment.Right, ContentAlignment.MiddleRight}}
        For Each pair In expected
            rotor.ItemTextAlign = pair.Key
            For Each name In {"lblA", "lblB", "lblC"}
                Assert.Equal(pair.Value, DirectCast(rotor.Row(name), Label).TextAlign)
            Next
        Next
        rotor.ItemType = IOSrotor.enuItemType.Picture
        ' In picture mode the setter is expected to ignore Left, so both the property and the
        ' labels keep Right from the loop's last pass.
        rotor.ItemTextAlign = IOSrotor.enuAlignment.Left
        Assert.Equal(IOSrotor.enuAlignment.Right, rotor.ItemTextAlign)
        Assert.Equal(ContentAlignment.MiddleRight, DirectCast(rotor.Row("lblB"), Label).TextAlign)
    End Sub

    <Fact>
    Sub SelectorLookFollowsItsProperties()
        Dim rotor As New TestRotor
        rotor.SelectorGreen = False
        ' PanelB is the middle row's panel. SelectorGreen False must leave it without a background
        ' image, and True must give it one.
        Assert.Null(rotor.Row("PanelB").BackgroundImage)
        rotor.SelectorGreen = True
        Assert.NotNull(rotor.Row("PanelB").BackgroundImage)
        rotor.SelectorFont = New Font(FontFamily.GenericSerif, 20)
        rotor.SelectorForeColor = Color.Red
        Assert.Equal(20, rotor.Row("lblB").Font.Size)
        Assert.Equal(Color.Red, rotor.Row("lblB").ForeColor)
        ' Setting the control's own Font and ForeColor afterwards is expected to reach lblB as
        ' well, replacing the selector font and red colour set just before.
        rotor.Font = New Font(FontFamily.GenericMonospace, 9)
        rotor.ForeColor = Color.Blue
        For Each name In {"lblB", "lblC"}
            Assert.Equal(rotor.Font, rotor.Row(name).Font)
            Assert.Equal(Color.Blue, rotor.Row(name).ForeColor)
        Next
    End Sub

    <Fact>
    Sub SkinSetsTheBackground()
        Dim rotor As New TestRotor
        ' The corner pixel of the background stands for the skin colour, and the test expects a
        ' new rotor to show Silver.
        Assert.Equal(Color.Silver.ToArgb(), DirectCast(rotor.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb())
        Dim colours As New Dictionary(Of IOSrotor.enuSkin, Color) From {
            {IOSrotor.enuSkin.Silver, Color.Silver}, {IOSrotor.enuSkin.Red, Color.Red},
            {IOSrotor.enuSkin.Yellow, Color.Yellow}, {IOSrotor.enuSkin.Green, Color.Green},
            {IOSrotor.enuSkin.Blue, Color.Blue}}
        For Each pair In colours
            rotor.Skin = pair.Key
            Assert.Equal(pair.Value.ToArgb(), DirectCast(rotor.BackgroundImage, Bitmap).GetPixel(0, 0).ToArgb())
            ' A new settings object reads what the Skin setter saved.
            Dim saved = Activator.CreateInstance(GetType(IOSrotor).Assembly.GetType("TalvaLio.My.MySettings"))
            ' The stored value compares equal to CInt of the enum, so the skin is saved as its
            ' number.
            Assert.Equal(CInt(pair.Key), DirectCast(saved, Configuration.ApplicationSettingsBase)("Skin"))
        Next
    End Sub

    <Fact>
    Sub VersionIsTheLibrarysVersion()
        Assert.Equal(GetType(IOSrotor).Assembly.GetName().Version, New TestRotor().Version)
    End Sub

    <Fact>
    Sub ResizeSplitsTheHeightIntoThreeRows()
        Dim rotor As New TestRotor
        rotor.Height = 150
        Assert.Equal(50, rotor.Row("PanelA").Height)
        Assert.Equal(50, rotor.Row("PanelB").Height)
        Assert.Equal(50, rotor.Row("PanelC").Height)
    End Sub

    <Fact>
    Sub LoadTakesTheFormsLookAndFocusDrawsABorder()
        Using form As New Form With {.BackColor = Color.Khaki}
            Dim rotor As New TestRotor
            Dim other As New TextBox With {.Top = 120}
            form.Controls.Add(rotor)
            form.Controls.Add(other)
            form.Show()
            ' DoEvents lets the shown form handle pending messages, such as Load and focus
            ' changes, before the asserts read the result.
            Application.DoEvents()
            Assert.Equal(Color.Khaki, rotor.BackColor)
            Assert.Equal(BorderStyle.None, rotor.BorderStyle)
            other.Focus()
            Application.DoEvents()
            ' Clicking the bottom label, and later picC, must move focus to the rotor. A black
            ' pixel near the corner shows the focus border.
            rotor.ClickRow("lblC")
            Application.DoEvents()
            Assert.True(rotor.Focused)
            Assert.Equal(Color.Black.ToArgb(), Corner(rotor))
            other.Focus()
            rotor.ClickRow("picC")
            Assert.True(rotor.Focused)
            other.Focus()
            Application.DoEvents()
            ' Once focus goes back to the text box the corner is no longer black, so the border is
            ' drawn only while the rotor is focused.
            Assert.NotEqual(Color.Black.ToArgb(), Corner(rotor))
        End Using
    End Sub

    Private Function Corner(ByVal rotor As TestRotor) As Integer
        Using shot As New Bitmap(rotor.Width, rotor.Height)
            rotor.DrawToBitmap(shot, New Rectangle(Point.Empty, shot.Size))
            Return shot.GetPixel(1, 1).ToArgb()
        End Using
    End Function

    <Fact>
    Sub FewerThanThreeItemsKeepThePreviousList()
        Dim rotor = TextRotor("a", "b", "c", "d")
        Dim previous = rotor.Register
        ' Array.Clear empties the first 15 slots, so ItemText must hold at least 15 entries. Only
        ' x and y are then set.
        Array.Clear(rotor.ItemText, 0, 15)
        rotor.ItemText(0) = "x"
        rotor.ItemText(1) = "y"
        rotor.IniRegister = True
        ' With two items the rebuild is refused. Register stays the same object, and the rows read
        ' b,c,d, one step on from the a,b,c that TextRotor leaves.
        Assert.Same(previous, rotor.Register)
        Assert.Equal("b,c,d", rotor.Rows())
    End Sub

End Class
