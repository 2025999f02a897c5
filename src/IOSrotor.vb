' Implements a three-row rotating picker control that shows either text labels or pictures, with
' the middle row acting as a clickable selector. Callers fill the ItemText or Image arrays and
' then set IniRegister to True, which copies the items into the Register list and calls
' moveForward to show the first view. moveForward and moveBackward play a short skin animation,
' scroll Register and copy its first three elements into the top, middle and bottom slots. The
' plus and minus keys, the mouse wheel and the public move methods all go through these two
' methods. Clicking the middle row raises SelectorClicked with the current text, or with the
' ImageName whose Image is shown there.
Imports System.ComponentModel

<ToolboxBitmap(GetType(TalvaLio.IOSrotor))> _
Public Class IOSrotor

    ''' <summary>
    ''' Raised from the middle row. In Text mode it carries the label text; in Picture mode it
    ''' carries the ImageName entry at the same index as the shown image.
    ''' </summary>
    Public Event SelectorClicked(ByVal Result As Object)

#Region "Enums"
    Public Enum enuAlignment
        Left
        Center
        Right
    End Enum

    Public Enum enuItemType
        Text
        Picture
    End Enum

    Public Enum enuSkin
        Silver
        Red
        Yellow
        Green
        Blue
    End Enum
#End Region

#Region "Variables"

    Private _ItemType As enuItemType = enuItemType.Text
    Private _ItemTextAlign As enuAlignment = enuAlignment.Center
    Private _Skin As enuSkin = enuSkin.Silver
    Private _SelectorGreen As Boolean = False
    Private _SelectorFont As Font
    Private _SelectorForeColor As Color
    Private _INIReg As Boolean = False

    ''' <summary>
    ''' Fifteen slots, indexes 0 to 14. Only the run of filled slots starting at index 0 is loaded
    ''' into Register.
    ''' </summary>
    Public ItemText(14) As String
    Public Image(14) As System.Drawing.Image
    ''' <summary>
    ''' Parallel to Image by index, so Image(i) and ImageName(i) must describe the same item for
    ''' Selector_Click to report the right name.
    ''' </summary>
    Public ImageName(14) As String

    ''' <summary>
    ''' Skin frames set by the Skin property. Until Skin is assigned they are Nothing, so the
    ''' animation then shows no background.
    ''' </summary>
    Private imageA As Drawing.Image
    Private imageB As Drawing.Image
    Private imageC As Drawing.Image

    ''' <summary>
    ''' Holds the items in scroll order. It is rebuilt only by the IniRegister setter, and both move
    ''' methods read their three visible values from it.
    ''' </summary>
    Public Register As DoubleChainedList
    Private RegisterItem As Listelement

#End Region

#Region "Properties"

    <Browsable(False), Description("First populate Images/ItemText Arrays!"), DisplayName("Initialize"), Category("Items")> _
    Public Property IniRegister() As Boolean
        Get
            Return _INIReg
        End Get
        Set(value As Boolean)
            ' Only True does anything, so assigning True again reloads from the arrays.
            If value = True Then
                If Me.ItemType = enuItemType.Picture Then

                    Dim intCount As Integer = 0
                    Dim intIndex As Integer

                    ' Counts filled slots from index 0 and stops at the first empty one. With
                    ' slots 0 to 4 filled, 5 empty and 6 filled, the count is 5 and slot 6 is
                    ' never loaded.
                    For intSlot = LBound(Me.Image) To UBound(Me.Image)
                        If Not IsNothing(Me.Image(intSlot)) Then
                            intCount += 1
                        Else
                            Exit For
                        End If
                    Next


                    ' Register is only rebuilt when there are at least three items, because its
                    ' constructor takes exactly three. With fewer, it keeps its previous contents,
                    ' or stays Nothing, and the following moveForward works on that.
                    If intCount >= 3 Then
                        Me.Register = Nothing
                        Me.Register = New DoubleChainedList(Me.Image(0), Me.Image(1), Me.Image(2))
                        For intIndex = 3 To intCount - 1
                            If Not IsNothing(Me.Image(intIndex)) Then
                                Register.add(Me.Image(intIndex))
                            End If
                        Next
                    End If
                    _INIReg = False

                ElseIf Me.ItemType = enuItemType.Text Then

                    Dim intCount As Integer = 0
                    Dim intIndex As Integer

                    ' VB's string comparison treats Nothing as equal to "", so unset and empty
                    ' slots both end the count.
                    For intSlot = LBound(ItemText) To UBound(Me.ItemText)
                        If Me.ItemText(intSlot) <> "" Then
                            intCount += 1
                        Else
                            Exit For
                        End If
                    Next


                    If intCount >= 3 Then
                        Me.Register = Nothing
                        Me.Register = New DoubleChainedList(Me.ItemText(0), Me.ItemText(1), Me.ItemText(2))
                        For intIndex = 3 To intCount - 1
                            If Me.ItemText(intIndex) <> "" Then
                                Register.add(Me.ItemText(intIndex))
                            End If
                        Next
                    End If
                    _INIReg = False
                End If
                ' Scrolls once so the three slots are filled from the new list. The visible rows
                ' therefore start one step past the first three items as the list scrolls.
                Me.moveForward()
            End If
        End Set
    End Property

    <DisplayName("Item Type"), Description("Type of Items."), Category("Items")> _
    Public Property ItemType() As enuItemType
        Get
            Return _ItemType
        End Get
        Set(ByVal value As enuItemType)
            _ItemType = value

            ' Exactly one set of controls is docked and visible. Labels are used for Text and
            ' picture boxes for Picture, so the move methods write to controls that are actually
            ' shown.
            If value = enuItemType.Text Then
                Me.picA.Dock = DockStyle.None
                Me.picB.Dock = DockStyle.None
                Me.picC.Dock = DockStyle.None

                Me.picB.Visible = False
                Me.picA.Visible = False
                Me.picC.Visible = False


                Me.lblA.Dock = DockStyle.Fill
                Me.lblB.Dock = DockStyle.Fill
                Me.lblC.Dock = DockStyle.Fill

                Me.lblB.Visible = True
                Me.lblA.Visible = True
                Me.lblC.Visible = True
            Else
                Me.lblA.Dock = DockStyle.None
                Me.lblB.Dock = DockStyle.None
                Me.lblC.Dock = DockStyle.None

                Me.lblB.Visible = False
                Me.lblA.Visible = False
                Me.lblC.Visible = False

                Me.picA.Dock = DockStyle.Fill
                Me.picB.Dock = DockStyle.Fill
                Me.picC.Dock = DockStyle.Fill

                Me.picB.Visible = True
                Me.picA.Visible = True
                Me.picC.Visible = True
            End If
        End Set
    End Property

    <DisplayName("Item Alignment"), Description("Aligment for Items type of Text."), Category("Items")> _
    Public Property ItemTextAlign() As enuAlignment
        Get
            Return _ItemTextAlign
        End Get
        Set(value As enuAlignment)
            ' In Picture mode the value is discarded and not stored. Set ItemType to Text before
            ' setting the alignment.
            If Me.ItemType = enuItemType.Text Then
                _ItemTextAlign = value
                Select Case value
                    Case enuAlignment.Center
                        Me.lblB.TextAlign = ContentAlignment.MiddleCenter
                        Me.lblA.TextAlign = ContentAlignment.MiddleCenter
                        Me.lblC.TextAlign = ContentAlignment.MiddleCenter
                    Case enuAlignment.Left
                        Me.lblB.TextAlign = ContentAlignment.MiddleLeft
                        Me.lblA.TextAlign = ContentAlignment.MiddleLeft
                        Me.lblC.TextAlign = ContentAlignment.MiddleLeft
                    Case enuAlignment.Right
                        Me.lblB.TextAlign = ContentAlignment.MiddleRight
                        Me.lblA.TextAlign = ContentAlignment.MiddleRight
                        Me.lblC.TextAlign = ContentAlignment.MiddleRight
                End Select
            End If
        End Set
    End Property

    <DisplayName("Selector Highlighted"), Description("Show/hide transparent green Selector"), Category("Selector")> _
    Public Property SelectorGreen() As Boolean
        Get
            Return _SelectorGreen
        End Get
        Set(ByVal value As Boolean)
            _SelectorGreen = value
            If value = True Then
                ' Lays a background image over the middle panel to highlight the selector row.
                Me.PanelB.BackgroundImage = My.Resources.SelectorBack
            Else
                Me.PanelB.BackgroundImage = Nothing
            End If
        End Set
    End Property

    <DisplayName("Selector Font"), Description("The Font of the Selector."), Category("Selector")> _
    Public Property SelectorFont() As Font
        Get
            Return _SelectorFont
        End Get
        Set(ByVal value As Font)
            _SelectorFont = value
            ' Applies only to the middle label. The top and bottom labels keep their own fonts.
            Me.lblB.Font = value
        End Set
    End Property

    <DisplayName("Selector Textcolor"), Description("Textcolor of the Selector."), Category("Selector")> _
    Public Property SelectorForeColor() As Color
        Get
            Return _SelectorForeColor
        End Get
        Set(ByVal value As Color)
            _SelectorForeColor = value
            Me.lblB.ForeColor = value
        End Set
    End Property

    <DisplayName("Skin"), Description("The controls skin."), Category("Skin")> _
    Public Property Skin As enuSkin
        Get
            Return _Skin
        End Get
        Set(value As enuSkin)
            _Skin = value
            ' Each assignment also saves the skin to the user settings file.
            My.Settings.Skin = value
            My.Settings.Save()
            ' imageC is shown while scrolling forward, imageA while scrolling backward, and imageB
            ' at rest.
            Select Case value
                Case enuSkin.Blue

                    ' The at-rest frame doubles as the control background, so moveForward and
                    ' moveBackward return to this image after their animation.
                    Me.BackgroundImage = My.Resources.blueB
                    Me.imageA = My.Resources.bluebA
                    Me.imageB = My.Resources.blueB
                    Me.imageC = My.Resources.blueC
                Case enuSkin.Green

                    Me.BackgroundImage = My.Resources.greenB
                    Me.imageA = My.Resources.greenA
                    Me.imageB = My.Resources.greenB
                    Me.imageC = My.Resources.greenC
                Case enuSkin.Red

                    Me.BackgroundImage = My.Resources.redB
                    Me.imageA = My.Resources.redA
                    Me.imageB = My.Resources.redB
                    Me.imageC = My.Resources.redC
                Case enuSkin.Yellow

                    Me.BackgroundImage = My.Resources.yellowB
                    Me.imageA = My.Resources.yellowA
                    Me.imageB = My.Resources.yellowB
                    Me.imageC = My.Resources.yellowC
                Case enuSkin.Silver

                    Me.BackgroundImage = My.Resources.silverB
                    Me.imageA = My.Resources.silverA
                    Me.imageB = My.Resources.silverB
                    Me.imageC = My.Resources.silverC

            End Select
        End Set
    End Property

    <DisplayName("Version"), Description("The controls version information"), Category("Info")> _
    Public ReadOnly Property Version
        Get
            ' Reports the version of the assembly that contains this control, not of the host
            ' application.
            Return GetType(IOSrotor).Assembly.GetName().Version
        End Get
    End Property
#End Region

#Region "Events"

    Private Sub tumbler_FontChanged(sender As System.Object, e As System.EventArgs) Handles MyBase.FontChanged
        ' Follows the control's Font in the middle and bottom labels only. The top label is not
        ' updated here.
        Me.lblB.Font = Me.Font
        Me.lblC.Font = Me.Font
    End Sub

    Private Sub tumbler_ForeColorChanged(sender As System.Object, e As System.EventArgs) Handles MyBase.ForeColorChanged
        Me.lblB.ForeColor = Me.ForeColor
        Me.lblC.ForeColor = Me.ForeColor
    End Sub

    ''' <summary>
    ''' Read by the Paint handler. The focus handlers switch between a black 2-pixel border and a
    ''' transparent 1-pixel one, then invalidate to repaint.
    ''' </summary>
    Private intBorderThickness As Integer = 1
    Private colBorderColor As Color = Color.Transparent

    Private Sub IOSrotor_GotFocus(sender As System.Object, e As System.EventArgs) Handles MyBase.GotFocus
        colBorderColor = Color.Black
        intBorderThickness = 2
        Me.Invalidate()
    End Sub

    Private Sub IOSrotor_LostFocus(sender As System.Object, e As System.EventArgs) Handles MyBase.LostFocus
        colBorderColor = Color.Transparent
        intBorderThickness = 1
        Me.Invalidate()
    End Sub

    Private Sub tumbler_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Keys.Oemplus and Keys.OemMinus are the main-keyboard plus and minus keys, not the
        ' numeric keypad keys.
        If e.KeyCode = Keys.Oemplus Then
            Me.moveForward()
        ElseIf e.KeyCode = Keys.OemMinus Then
            Me.moveBackward()
        End If
    End Sub

    Private Sub tumbler_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.lblB.Font = Me.Font
        Me.lblC.Font = Me.Font
        Me.lblB.ForeColor = Me.ForeColor
        Me.lblC.ForeColor = Me.ForeColor
        ' Runs after the designer has applied its settings, so any earlier SelectorFont or
        ' SelectorForeColor is replaced by the control's Font and ForeColor. To make them differ,
        ' set them after Load.
        Me.SelectorForeColor = Me.ForeColor
        Me.SelectorFont = Me.Font
        ' Copies the form's background colour and reads ParentForm, so the control is expected to
        ' be hosted on a form when it loads.
        Me.BackColor = Me.ParentForm.BackColor
        Me.BorderStyle = Windows.Forms.BorderStyle.None
        Me.Invalidate()
    End Sub

    Private Sub tumbler_MouseWheel(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseWheel
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A negative Delta means the wheel was turned toward the user, and that scrolls
            ' forward.
            If e.Delta < 0 Then
                Me.moveForward()
            Else
                Me.moveBackward()
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub IOSrotor_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Uses the same colour, width and style on all four sides. The transparent colour gives
        ' the control a border that cannot be seen while it is unfocused.
        ControlPaint.DrawBorder(e.Graphics, ClientRectangle, colBorderColor, intBorderThickness, ButtonBorderStyle.Solid, _
                                colBorderColor, intBorderThickness, ButtonBorderStyle.Solid, colBorderColor, intBorderThickness, _
                                ButtonBorderStyle.Solid, colBorderColor, intBorderThickness, ButtonBorderStyle.Solid)
    End Sub

    Private Sub tumbler_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        Dim sizeHeight As Integer
        ' CInt rounds, so a height of 97 gives 32. PanelB takes what PanelA and PanelC leave.
        sizeHeight = CInt(Me.Height / 3)
        Me.PanelA.Height = sizeHeight
        ' For a height of 97 this gives PanelB 97 - 32 - 32 = 33, so the three heights always add
        ' up to the full height.
        Me.PanelB.Height = Me.Height - Me.PanelA.Height - sizeHeight
        Me.PanelC.Height = sizeHeight
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' picB.Click is also handled by lblA_Click, so a picture click runs both handlers.
    ''' </summary>
    Protected Sub Selector_Click(sender As Object, e As System.EventArgs) Handles lblB.Click, picB.Click
        Try
            Me.Focus()
            If Me.ItemType = enuItemType.Picture Then
                ' Matches by reference, not by pixels, so it finds the first slot holding the same
                ' Image object as the middle picture box. If nothing matches, no event is raised.
                For intIndex As Integer = 0 To Me.Image.Length - 1
                    If Me.Image(intIndex) Is Me.picB.Image Then
                        RaiseEvent SelectorClicked(Me.ImageName(intIndex))
                        Exit For
                    End If
                Next
            ElseIf Me.ItemType = enuItemType.Text Then
                RaiseEvent SelectorClicked(Me.lblB.Text)
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        End Try
    End Sub

    Private Sub lblB_MouseHover(sender As System.Object, e As System.EventArgs) Handles lblB.MouseHover, picB.MouseHover
        Me.lblB.Cursor = Cursors.Hand
        Me.picB.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Gives the control focus for any row click, so the focus border appears and the plus and
    ''' minus keys work afterward.
    ''' </summary>
    Private Sub lblA_Click(sender As Object, e As EventArgs) Handles picA.Click, picB.Click, picC.Click, lblC.Click, lblA.Click
        Me.Focus()
    End Sub
#End Region

#Region "SubsFun"
    Sub New()
        InitializeComponent()
    End Sub

    Public Sub moveForward()
        Try
            ' Shows the forward frame and forces an immediate repaint. Sleep then blocks the UI
            ' thread for 250 ms, so the frame stays visible before the at-rest image returns.
            Me.BackgroundImage = Me.imageC
            Me.Refresh()
            Threading.Thread.Sleep(250)
            Me.BackgroundImage = Me.imageB
            Me.Refresh()
            ' The scroll happens after the animation, so the new items appear only once the
            ' at-rest frame is back.
            Register.scrollDown()
            If ItemType = enuItemType.Picture Then
                ' The first, second and third elements map to the top, middle and bottom slots.
                ' The middle one is what Selector_Click reports.
                picA.Image = Register.getFirstElem.value
                picB.Image = Register.getSecondElem.value
                picC.Image = Register.getThirdElem.value
            ElseIf ItemType = enuItemType.Text Then
                lblA.Text = Register.getFirstElem.value
                lblB.Text = Register.getSecondElem.value
                lblC.Text = Register.getThirdElem.value
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Finally
            Me.Refresh()
        End Try
    End Sub

    Public Sub moveBackward()
        Try
            ' Mirrors moveForward but uses the backward frame and scrollUp. Keyboard minus and
            ' wheel-away both come here.
            Me.BackgroundImage = Me.imageA
            Me.Refresh()
            Threading.Thread.Sleep(250)
            Me.BackgroundImage = Me.imageB
            Me.Refresh()
            Register.scrollUp()
            If ItemType = enuItemType.Picture Then
                picA.Image = Register.getFirstElem.value
                picB.Image = Register.getSecondElem.value
                picC.Image = Register.getThirdElem.value
            ElseIf ItemType = enuItemType.Text Then
                lblA.Text = Register.getFirstElem.value
                lblB.Text = Register.getSecondElem.value
                lblC.Text = Register.getThirdElem.value
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Application.ProductName)
        Finally
            Me.Refresh()
        End Try
    End Sub
#End Region

End Class
