Imports System.ComponentModel
Imports System.Reflection
Imports Xunit
Imports ZenveRex

''' <summary>
''' Each test shows a new calculator (on the X display) and uses it as its user does: keys
''' pressed with the mouse or the keyboard, the display read back.
''' </summary>
Public Class CalculatorTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test gets its own form, shown in the
    ''' constructor and disposed in Dispose.
    ''' </summary>
    Private ReadOnly Calc As New frmCalculator

    Public Sub New()
        Calc.Show()
        ' Handles pending messages, such as the first paint, before a test reads the form or the
        ' screen.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Calc.Dispose()
    End Sub

#Region "Helpers"

    ''' <summary>Clicks the keys with these captions, then returns the display.</summary>
    Private Function Press(ByVal ParamArray captions() As String) As String
        For Each caption As String In captions
            ' Searches only the form's direct children; Single throws unless exactly one key has
            ' the caption, spaces included, as in "²   x".
            Dim key As CustomButton = Calc.Controls.OfType(Of CustomButton).Single(Function(b) b.Text = caption)
            key.DoMouseDown(Mouse())
            key.DoMouseUp(Mouse())
        Next
        Return Calc.OutputWindow.Text
    End Function

    ''' <summary>Presses these keys on the keyboard, then returns the display.</summary>
    Private Function Type(ByVal ParamArray keys() As Keys) As String
        For Each k As Keys In keys
            ' Each key goes straight to OnKeyDown; no KeyPress or KeyUp follows.
            Raise(Calc, "OnKeyDown", New KeyEventArgs(k))
        Next
        Return Calc.OutputWindow.Text
    End Function

    Private Shared Function Mouse() As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
    End Function

    ''' <summary>Raises an event of a control as Windows Forms does, through its On... method.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        ' The On... methods are protected, hence NonPublic. The MethodInfo is Control's, but
        ' Invoke dispatches virtually, so an override on the form runs. A misspelled name yields
        ' Nothing, and the Invoke then throws.
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Sub ClickInv()
        ' Only MouseClick handlers run; Click is not raised.
        Raise(Calc.cbxInv, "OnMouseClick", Mouse())
    End Sub

    ''' <summary>Lets the click that PressInvButton sends through the X server arrive.</summary>
    Private Function InvTurnedOff() As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(5)
        ' Polls for up to five seconds while pumping messages and stops once Sin's caption is
        ' back; the second caption is checked only after the loop.
        While Calc.btnSin.Text <> "Sin" AndAlso Date.Now < deadline
            Application.DoEvents()
        End While
        Return Calc.btnSin.Text = "Sin" AndAlso Calc.btnSquared.Text = "x²"
    End Function

    ''' <summary>The colour on screen at a point of a control, once it has painted.</summary>
    Private Shared Function ScreenPixel(ByVal c As Control, ByVal x As Integer, ByVal y As Integer) As Color
        Application.DoEvents()
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
            ' Reads the real screen, so the form must be visible and uncovered; PointToScreen
            ' turns client coordinates into screen coordinates.
            g.CopyFromScreen(c.PointToScreen(New Point(x, y)), Point.Empty, New Size(1, 1))
            Return bmp.GetPixel(0, 0)
        End Using
    End Function

#End Region

    <Fact>
    Public Sub TheProgramStartsAndStaysOpen()
        ' Starts the running executable again with the calculator assembly's path, quoted for
        ' spaces, as its argument; redirecting standard error requires UseShellExecute False.
        Dim info As New ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, """" & GetType(frmCalculator).Assembly.Location & """") With {
            .UseShellExecute = False, .RedirectStandardError = True}
        Using program As Process = Process.Start(info)
            ' Still running after six seconds counts as a pass; the program is then killed and
            ' awaited before it is disposed.
            Dim exited As Boolean = program.WaitForExit(6000)
            If Not exited Then program.Kill()
            program.WaitForExit()
            Assert.False(exited, If(exited, program.StandardError.ReadToEnd(), ""))
        End Using
    End Sub

    <Fact>
    Public Sub StartShowsZeroInDegreesWithMemoryHidden()
        Assert.Equal("0", Calc.OutputWindow.Text)
        Assert.True(Calc.rbtnDeg.Checked)
        Assert.Equal("Deg", Calc.lblDRG.Text)
        Assert.False(Calc.lblMemory.Visible)
        Assert.All(Calc.Controls.OfType(Of CustomButton), Sub(b) Assert.NotNull(b.ButtonImage))
    End Sub

    <Fact>
    Public Sub LoadSetsTheBold14PixelDisplayFont()
        ' Size is in Font.Unit, so 14 means pixels only together with the next check.
        Assert.Equal(14, Calc.OutputWindow.Font.Size)
        Assert.Equal(GraphicsUnit.Pixel, Calc.OutputWindow.Font.Unit)
        Assert.True(Calc.OutputWindow.Font.Bold)
    End Sub

    <Fact>
    Public Sub DigitsReplaceALoneZeroAndStartANewNumberAfterAnOperatorOrResult()
        ' The leading zero is replaced; C followed by two zeros stays "0"; a digit after + or =
        ' starts a new number.
        Assert.Equal("5", Press("0", "5"))
        Assert.Equal("0", Press("C", "0", "0"))
        Assert.Equal("2", Press("C", "1", "+", "2"))
        Assert.Equal("7", Press("=", "7"))
    End Sub

    <Fact>
    Public Sub DecimalPointStartsAtZeroAndIsTakenOnce()
        Assert.Equal("0.", Press("."))
        Assert.Equal("1.5", Press("C", "1", ".", "5", "."))
        Assert.Equal("0.", Press("÷", "2", "=", ".")) 'Result 0.75: a point starts a new number.
    End Sub

    <Fact>
    Public Sub ArithmeticChainsOperatorsAndRepeatsOnEquals()
        ' Pressing x evaluates the pending 2 + 3 and shows 5; then 5 x 4 = gives 20.
        Assert.Equal("5", Press("2", "+", "3", "x"))
        Assert.Equal("20", Press("4", "="))
        ' A second operator replaces the first, so 6 + x 2 is 6 x 2; 2 + = uses the shown 2 as the
        ' operand and gives 4.
        Assert.Equal("12", Press("C", "6", "+", "x", "2", "="))
        Assert.Equal("4", Press("C", "2", "+", "="))
        ' In Double, 0.3 − 0.1 is 0.19999999999999998, yet 0.2 must show.
        Assert.Equal("0.2", Press("C", ".", "3", "-", ".", "1", "="))
    End Sub

    <Fact>
    Public Sub DivisionByZeroShowsRedAndLocksTheKeysUntilC()
        Assert.Equal("Division by zero", Press("5", "÷", "0", "="))
        Assert.Equal(Color.Red, Calc.OutputWindow.ForeColor)
        ' While the error shows, every key here, including a new digit, leaves the display
        ' unchanged.
        Assert.Equal("Division by zero", Press("7", "+", "BS", "CE", "±", "MS", "π"))
        Assert.Equal("0", Press("C"))
        Assert.Equal(Color.Black, Calc.OutputWindow.ForeColor)
        Assert.Equal("3", Press("3"))
        ' 0 ÷ = must also report division by zero, and the 7 that follows is ignored.
        Assert.Equal("Division by zero", Press("C", "0", "÷", "=", "7"))
    End Sub

    <Fact>
    Public Sub BackspaceTrimsOnlyATypedNumber()
        ' BS drops the last typed digit, a single digit falls back to 0, and a result from = is
        ' left as it is.
        Assert.Equal("12", Press("1", "2", "3", "BS"))
        Assert.Equal("0", Press("C", "7", "BS"))
        Assert.Equal("5", Press("C", "2", "+", "3", "=", "BS"))
    End Sub

    <Fact>
    Public Sub ClearEntryKeepsThePendingOperation()
        Assert.Equal("5", Press("2", "+", "5", "CE", "3", "="))
    End Sub

    <Fact>
    Public Sub SignChanges()
        Assert.Equal("-5", Press("5", "±"))
    End Sub

    <Fact>
    Public Sub ReciprocalRoundsAndRefusesZero()
        Assert.Equal("0.25", Press("4", "1/x"))
        ' 1/3 shows 15 significant digits; 1/50000 = 0.00002 is shown in exponent form.
        Assert.Equal("0.333333333333333", Press("C", "3", "1/x"))
        Assert.Equal("2E-05", Press("C", "5", "0", "0", "0", "0", "1/x"))
        Assert.Equal("Division by zero", Press("C", "0", "1/x"))
    End Sub

    <Fact>
    Public Sub SquareAndCubeWithOverflow()
        Assert.Equal("9", Press("3", "x²"))
        Assert.Equal("27", Press("C", "3", "x³"))
        Press("C", "1", "0", "0", "0", "0", "0", "0", "0", "0", "0")
        ' 1E9 squared five times gives 1E18, 1E36, 1E72, 1E144 and 1E288; one more square gives
        ' 1E576, beyond Double's largest value of about 1.8E308.
        Assert.Equal("1E+288", Press("x²", "x²", "x²", "x²", "x²"))
        Assert.Equal("Overflow", Press("x²"))
    End Sub

    <Fact>
    Public Sub AngleModeFollowsTheRadiosForTrig()
        ' Degrees by default: sin 30 = 0.5, tan 45 = 1, and tan 90 must read Infinity.
        Assert.Equal("0.5", Press("3", "0", "Sin"))
        Assert.Equal("1", Press("C", "4", "5", "Tan"))
        Assert.Equal("Infinity", Press("C", "9", "0", "Tan"))
        Calc.rbtnGradians.Checked = True
        Assert.Equal("Grad", Calc.lblDRG.Text)
        ' 100 gradians is a right angle, so its sine is 1.
        Assert.Equal("1", Press("C", "1", "0", "0", "Sin"))
        Calc.rbtnRad.Checked = True
        Assert.Equal("Rad", Calc.lblDRG.Text)
        Assert.Equal("1", Press("C", "0", "Cos"))
    End Sub

    <Fact>
    Public Sub InverseModeTakesTheSquareRootThenTurnsItselfOff()
        ClickInv()
        Assert.Equal("Asn", Calc.btnSin.Text)
        Dim inv As Color = ScreenPixel(Calc.cbxInv, 4, 4)
        Assert.True(inv.G > inv.R AndAlso inv.G > inv.B, inv.ToString) 'Green
        ' With Inv on, the key captioned "²   x" gives the square root, so 16 becomes 4.
        Assert.Equal("4", Press("1", "6", "²   x"))
        Assert.True(InvTurnedOff())
    End Sub

    <Fact>
    Public Sub InverseOperationsAndTheirErrorsEachEndInverseMode()
        ClickInv()
        ' Asn of 1 is 90 in degree mode. Each result or error must end inverse mode, so Inv is
        ' clicked again before every case.
        Assert.Equal("90", Press("1", "Asn"))
        Assert.True(InvTurnedOff())
        ClickInv()
        Assert.Equal("Invalid Number Entered", Press("C", "2", "Asn"))
        Assert.True(InvTurnedOff())
        ClickInv()
        Assert.Equal("3", Press("C", "2", "7", "³   x"))
        Assert.True(InvTurnedOff())
        ClickInv()
        Assert.Equal("Square Root - Negative Number", Press("C", "4", "±", "²   x"))
        Assert.True(InvTurnedOff())
    End Sub

    <Fact>
    Public Sub PiIsShown()
        Assert.Equal("3.14159265358979", Press("π"))
    End Sub

    <Fact>
    Public Sub MemoryStoresRecallsAddsAndShowsMOnlyWhenNotZero()
        Press("5", "MS")
        Assert.True(Calc.lblMemory.Visible)
        Assert.Equal("5", Press("C", "MR"))
        ' M+ adds the shown 2 to the stored 5, so MR gives 7; M− then subtracts that 7, which
        ' leaves 0 and hides the M.
        Assert.Equal("7", Press("2", "M+", "MR"))
        Press("M-")
        Assert.False(Calc.lblMemory.Visible)
        ' MC empties the memory, so MR shows 0; storing 0 also leaves the M hidden.
        Press("3", "MS", "MC")
        Assert.False(Calc.lblMemory.Visible)
        Assert.Equal("0", Press("MR"))
        Press("0", "MS")
        Assert.False(Calc.lblMemory.Visible)
        Assert.Equal("0", Press("C", "5", "±", "BS", "MR", "MS", "M+", "M-", "MR")) 'A lone "-" reads as 0.
        Assert.False(Calc.lblMemory.Visible)
    End Sub

    <Fact>
    Public Sub KeyboardPressesTheKeys()
        ' 7 from the top row plus 8 from the numeric pad, with Enter acting as =, gives 15.
        Assert.Equal("15", Type(Keys.D7, Keys.Add, Keys.NumPad8, Keys.Enter))
        Assert.Equal("0", Type(Keys.Escape))
        Assert.Equal("0", Type(Keys.D5 Or Keys.Shift))
    End Sub

    <Fact>
    Public Sub OffClosesTheWindow()
        Press("Off")
        Assert.True(Calc.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingTheFormOrLogoMovesItSemiTransparent()
        Calc.Location = New Point(100, 100)
        ' The mouse arguments always say (5, 5), so movement comes from Cursor.Position: the
        ' pointer starts 30, 10 from the form's corner at (100, 100).
        Cursor.Position = New Point(130, 110)
        Raise(Calc, "OnMouseDown", Mouse())
        Assert.Equal(0.65, Calc.Opacity)
        Cursor.Position = New Point(230, 210)
        Raise(Calc, "OnMouseMove", Mouse())
        Raise(Calc, "OnMouseUp", Mouse())
        ' Moving the pointer by (100, 100) moves the form by the same amount, to (200, 200), and
        ' releasing restores full opacity.
        Assert.Equal(New Point(200, 200), Calc.Location)
        Assert.Equal(1.0, Calc.Opacity)

        Raise(Calc.pbxLogo, "OnMouseDown", Mouse())
        Cursor.Position = New Point(260, 240)
        Raise(Calc.pbxLogo, "OnMouseMove", Mouse())
        Raise(Calc.pbxLogo, "OnMouseUp", Mouse())
        ' The logo is grabbed at (230, 210), which is 30, 10 inside the form at (200, 200); moving
        ' to (260, 240) keeps that offset, so the form ends at (230, 230).
        Assert.Equal(New Point(230, 230), Calc.Location)
        Assert.Equal(1.0, Calc.Opacity)
    End Sub

    <Fact>
    Public Sub ButtonPaintsImageBorderPressedLookAndGradient()
        Dim key As CustomButton = Calc.btnC 'The Red image, a White border.
        ' The corner pixel is the white border; (3, 3) is inside it, on the red image.
        Assert.Equal(Color.White.ToArgb, ScreenPixel(key, 0, 0).ToArgb)
        Dim red As Color = ScreenPixel(key, 3, 3)
        Assert.True(red.R > 150 AndAlso red.G < 40, red.ToString)
        key.DoMouseDown(Mouse())
        ' The pressed overlay must take more than 30 off the red channel, and releasing must
        ' restore the exact colour.
        Assert.True(ScreenPixel(key, 3, 3).R < red.R - 30)
        key.DoMouseUp(Mouse())
        Assert.Equal(red, ScreenPixel(key, 3, 3))

        key.ButtonImage = Nothing
        ' Horizontal runs left to right, so red must lead on the left and blue on the right.
        key.Gradient = CType(TypeDescriptor.GetConverter(GetType(GradientOptions)).ConvertFrom("True;Red;0,0,255;Horizontal"), GradientOptions)
        Dim left As Color = ScreenPixel(key, 2, key.Height \ 2), right As Color = ScreenPixel(key, key.Width - 3, key.Height \ 2)
        Assert.True(left.R > left.B AndAlso right.B > right.R, left.ToString & right.ToString)
        ' Changing a member doesn't repaint, but setting ButtonBackColor does, and that paint
        ' shows both changes: an opaque lime fill with no image.
        key.Gradient.Background = False
        key.ButtonBackColor = Color.Lime
        Assert.Equal(Color.Lime.ToArgb, ScreenPixel(key, 3, 3).ToArgb)
    End Sub

    <Fact>
    Public Sub ButtonCaptionFollowsTextAlign()
        Dim key As CustomButton = Calc.btnOff 'BottomCenter
        ' For rows 2 to Height − 3, which skip the border, a row counts as caption text where
        ' either column two pixels from the centre is near white.
        Dim whiteRows = Enumerable.Range(2, key.Height - 4).Where(Function(y) ScreenPixel(key, key.Width \ 2 - 2, y).GetBrightness > 0.9 OrElse ScreenPixel(key, key.Width \ 2 + 2, y).GetBrightness > 0.9).ToList
        Assert.NotEmpty(whiteRows)
        Assert.True(whiteRows.Min > key.Height \ 2, key.Height & ":" & String.Join(",", whiteRows)) 'In the lower half
    End Sub

    <Fact>
    Public Sub GradientOptionsConvertFromText()
        Dim converter As TypeConverter = TypeDescriptor.GetConverter(GetType(GradientOptions))
        Dim options As GradientOptions = CType(converter.ConvertFrom("True;Red;0,0,255;Vertical"), GradientOptions)
        Assert.True(options.Background)
        Assert.Equal(Color.Red, options.StartColor)
        ' Three numbers read as R, G and B with full alpha; four numbers lead with alpha.
        Assert.Equal(Color.FromArgb(255, 0, 0, 255), options.EndColor)
        Assert.Equal(Drawing2D.LinearGradientMode.Vertical, options.Orientation)

        ' A number in the orientation slot names the LinearGradientMode value: 1 is Vertical.
        options = CType(converter.ConvertFrom("False;128,255,0,0;Blue;1"), GradientOptions)
        Assert.False(options.Background)
        Assert.Equal(Color.FromArgb(128, 255, 0, 0), options.StartColor)
        Assert.Equal(Drawing2D.LinearGradientMode.Vertical, options.Orientation)

        Assert.Throws(Of ArgumentException)(Function() converter.ConvertFrom("True;Red"))
    End Sub

End Class
