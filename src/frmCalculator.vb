''' <summary>
''' Runs a calculator form whose number is kept as text in OutputWindow and read back with Val for
''' each calculation. Digit, decimal and operator buttons react on MouseDown, and keyboard keys
''' reach them through each button's DoMouseDown and DoMouseUp. OperationEntry keeps the left
''' operand and the pending operator caption, and hands both to PerformOperation once a second
''' number arrives. Single-value buttons pass their own caption straight to PerformOperation, which
''' picks its case by that caption text. ClearDisplay, NumberEntered and ErrorRaised are shared by
''' all handlers: an error message in the display blocks nearly every button until C runs
''' ReInitializeCalc, and inverse mode is switched back after an inverse function by a synthesized
''' click on cbxInv.
''' </summary>
Public Class frmCalculator

    Dim variable1 As Double      'VARIABLES USED FOR CALCULATIONS
    Dim variable2 As Double
    Dim fl As Integer = 0
    ''' <summary>
    ''' Memory register used by MS, M+, M- and MR; lblMemory is shown whenever it holds a non-zero
    ''' value.
    ''' </summary>
    Private memoryVariable As Double = 0

    ''' <summary>
    ''' Flag values passed as dwFlags to mouse_event, one for each button press or release;
    ''' MouseClickLeft and MouseClickRight send a press and its release back to back.
    ''' </summary>
    Private Const MOUSEEVENT_LEFTDOWN As Integer = &H2
    Private Const MOUSEEVENT_LEFTUP As Integer = &H4
    Private Const MOUSEEVENT_RIGHTDOWN As Integer = &H8
    Private Const MOUSEEVENT_RIGHTUP As Integer = &H10

    ''' <summary>
    ''' GDI calls that register and unregister a font file for the running session; Load and
    ''' FormClosed build the same path under the application folder, so the font added at start is
    ''' removed on close.
    ''' </summary>
    Declare Function AddFontResource Lib "gdi32" Alias "AddFontResourceA" (ByVal lpFileName As String) As Long
    Declare Function RemoveFontResource Lib "gdi32" Alias "RemoveFontResourceA" (ByVal lpFileName As String) As Long
    ''' <summary>
    ''' Synthesizes mouse input through the system input stream; it is only called here with zero
    ''' movement, so each event acts at the current cursor position.
    ''' </summary>
    Private Declare Sub mouse_event Lib "user32.dll" (ByVal dwFlags As Integer, ByVal dx As Integer, ByVal dy As Integer, ByVal cButtons As Integer, ByVal dwExtraInfo As Integer)

    ''' <summary>
    ''' Operand1 holds the left operand as display text; Operation holds the pending operator
    ''' caption, "" when none.
    ''' </summary>
    Private Operand1 As String          'VARIABLES USED TO CALCULATE DESIRED RESULT
    Private Operation As String
    ''' <summary>
    ''' When True, the next digit or decimal point starts a new number instead of appending to the
    ''' display; it is set after an operator or a single-value result and cleared by the entry
    ''' handlers.
    ''' </summary>
    Private ClearDisplay As Boolean
    ''' <summary>
    ''' True once a digit has been typed since the last operator, or after π; OperationEntry uses it
    ''' to tell a second operand apart from a repeated or changed operator key.
    ''' </summary>
    Private NumberEntered As Boolean

    ''' <summary>
    ''' Current angle mode, one of the three constants below; the radio buttons set it, and each
    ''' trigonometric case in PerformOperation reads it to choose the conversion factor.
    ''' </summary>
    Private drg As Integer
    ''' <summary>
    ''' True while inverse mode is on, that is, while the sine, cosine, tangent, square and cube
    ''' buttons carry their inverse captions.
    ''' </summary>
    Dim InvBtnState As Boolean = False
    ''' <summary>
    ''' Set when an error message is written to the display. Almost every handler exits at once
    ''' while it is True; only C clears it, through ReInitializeCalc, and OperationEntry skips its
    ''' reset after "=" so the message stays.
    ''' </summary>
    Dim ErrorRaised As Boolean = False

    Private Const DEGREES As Integer = 1
    Private Const RADIANS As Integer = 2
    Private Const GRADIANS As Integer = 3
    Private iCurrentDRG As Short

#Region "EVENT HANDLERS FOR THE FORM AND SUCH"

    ''' <summary>
    ''' Registers the bundled font before creating a Font from it, so the display can use that font
    ''' even when it is not installed. The display font is 14 pixels, which CheckAndResetFont later
    ''' uses as its reference size. Also sets the start state that C restores afterwards.
    ''' </summary>
    Private Sub frmCalculator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFont As Font                              'ADD NON SYSTEM FONT FOR LATER USE IN PROGRAM
        Dim strFontPath As String = My.Application.Info.DirectoryPath & _
        "\Font\courbd.ttf"
        AddFontResource(strFontPath)
        myFont = New Font("Courier New Bold", 14, _
        FontStyle.Bold, GraphicsUnit.Pixel)
        Me.OutputWindow.Font = myFont
        lblMemory.Visible = False
        OutputWindow.Text = "0"                         'DEFAULT TEXT ON STARTUP
        Operand1 = ""
        Operation = ""
        ClearDisplay = False
        NumberEntered = False
        rbtnDeg.Checked = True
        lblDRG.Text = "Deg"
    End Sub
    Private Sub frmCalculator_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        Dim strFontPath As String = My.Application.Info.DirectoryPath & _
        "\Font\courbd.ttf"
        RemoveFontResource(strFontPath)
    End Sub

    ''' <summary>
    ''' Windows reads these parameters when the window handle is created, so the class style bit
    ''' OR-ed in below applies from the first moment the form exists; all base styles are kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As _
       System.Windows.Forms.CreateParams
        Get
            Dim Params As System.Windows.Forms.CreateParams = _
               MyBase.CreateParams

            Params.ClassStyle = Params.ClassStyle Or &H20000
            'CS_DBLCLKS -> Turns on support for DoubleClick events

            Return Params
        End Get
    End Property
    ' http://www.codeproject.com/KB/cpp/supportdbclicks.aspx

#End Region

#Region "KEY PRESS SUBROUTINE"
    ''' <summary>
    ''' Maps keys to calculator buttons by calling the button's DoMouseDown, waiting 250 ms, then
    ''' calling DoMouseUp, each with a left-button event. The sleep runs on the UI thread, so the
    ''' form takes no other input and does not repaint during it.
    ''' </summary>
    Private Sub frmCalculator_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Matches on KeyData, which includes modifier bits, so a key held with Shift, Ctrl or Alt
        ' matches no case; Shift+8 therefore does not multiply, and only the numeric-pad * key
        ' does.
        Select Case e.KeyData
            Case Keys.NumPad9, Keys.D9                      'CLICK BUTTON 9
                ' The point is the button's centre in form coordinates, its location plus half its
                ' size: a button at (10, 20) sized 40 x 30 gives (30, 35). CInt rounds any half
                ' pixel.
                Me.btn9.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn9.Location.X + btn9.Size.Width / 2), CInt(btn9.Location.Y + btn9.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn9.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn9.Location.X + btn9.Size.Width / 2), CInt(btn9.Location.Y + btn9.Size.Height / 2), 0))
            Case Keys.NumPad8, Keys.D8                      'CLICK BUTTON 8
                Me.btn8.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn8.Location.X + btn8.Size.Width / 2), CInt(btn8.Location.Y + btn8.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn8.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn8.Location.X + btn8.Size.Width / 2), CInt(btn8.Location.Y + btn8.Size.Height / 2), 0))
            Case Keys.NumPad7, Keys.D7                      'CLICK BUTTON 7
                Me.btn7.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn7.Location.X + btn7.Size.Width / 2), CInt(btn7.Location.Y + btn7.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn7.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn7.Location.X + btn7.Size.Width / 2), CInt(btn7.Location.Y + btn7.Size.Height / 2), 0))
            Case Keys.NumPad6, Keys.D6                      'CLICK BUTTON 6
                Me.btn6.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn6.Location.X + btn6.Size.Width / 2), CInt(btn6.Location.Y + btn6.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn6.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn6.Location.X + btn6.Size.Width / 2), CInt(btn6.Location.Y + btn6.Size.Height / 2), 0))
            Case Keys.NumPad5, Keys.D5                      'CLICK BUTTON 5
                Me.btn5.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn5.Location.X + btn5.Size.Width / 2), CInt(btn5.Location.Y + btn5.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn5.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn5.Location.X + btn5.Size.Width / 2), CInt(btn5.Location.Y + btn5.Size.Height / 2), 0))
            Case Keys.NumPad4, Keys.D4                      'CLICK BUTTON4
                Me.btn4.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn4.Location.X + btn4.Size.Width / 2), CInt(btn4.Location.Y + btn4.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn4.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn4.Location.X + btn4.Size.Width / 2), CInt(btn4.Location.Y + btn4.Size.Height / 2), 0))
            Case Keys.NumPad3, Keys.D3                      'CLICK BUTTON3
                Me.btn3.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn3.Location.X + btn3.Size.Width / 2), CInt(btn3.Location.Y + btn3.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn3.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn3.Location.X + btn3.Size.Width / 2), CInt(btn3.Location.Y + btn3.Size.Height / 2), 0))
            Case Keys.NumPad2, Keys.D2                      'CLICK BUTTON2
                Me.btn2.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn2.Location.X + btn2.Size.Width / 2), CInt(btn2.Location.Y + btn2.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn2.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn2.Location.X + btn2.Size.Width / 2), CInt(btn2.Location.Y + btn2.Size.Height / 2), 0))
            Case Keys.NumPad1, Keys.D1                      'CLICK BUTTON1
                Me.btn1.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn1.Location.X + btn1.Size.Width / 2), CInt(btn1.Location.Y + btn1.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn1.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn1.Location.X + btn1.Size.Width / 2), CInt(btn1.Location.Y + btn1.Size.Height / 2), 0))
            Case Keys.NumPad0, Keys.D0                      'CLICK BUTTON0
                Me.btn0.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn0.Location.X + btn0.Size.Width / 2), CInt(btn0.Location.Y + btn0.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btn0.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btn0.Location.X + btn0.Size.Width / 2), CInt(btn0.Location.Y + btn0.Size.Height / 2), 0))
            Case Keys.Decimal, Keys.OemPeriod                'CLICK BUTTONDecimal
                Me.btnDecimal.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnDecimal.Location.X + btnDecimal.Size.Width / 2), CInt(btnDecimal.Location.Y + btnDecimal.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnDecimal.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnDecimal.Location.X + btnDecimal.Size.Width / 2), CInt(btnDecimal.Location.Y + btnDecimal.Size.Height / 2), 0))
            ' OemQuestion is the main-keyboard slash key, so both slash keys divide.
            Case Keys.Divide, Keys.OemQuestion                           'CLICK BUTTON DIVIDE
                Me.btnDivide.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnDivide.Location.X + btnDivide.Size.Width / 2), CInt(btnDivide.Location.Y + btnDivide.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnDivide.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnDivide.Location.X + btnDivide.Size.Width / 2), CInt(btnDivide.Location.Y + btnDivide.Size.Height / 2), 0))
            Case Keys.Multiply                              'CLICK BUTTON MULTPLY
                Me.btnMultiply.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnMultiply.Location.X + btnMultiply.Size.Width / 2), CInt(btnMultiply.Location.Y + btnMultiply.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnMultiply.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnMultiply.Location.X + btnMultiply.Size.Width / 2), CInt(btnMultiply.Location.Y + btnMultiply.Size.Height / 2), 0))
            Case Keys.Subtract, Keys.OemMinus               'CLICK BUTTON MINUS
                Me.btnMinus.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnMinus.Location.X + btnMinus.Size.Width / 2), CInt(btnMinus.Location.Y + btnMinus.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnMinus.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnMinus.Location.X + btnMinus.Size.Width / 2), CInt(btnMinus.Location.Y + btnMinus.Size.Height / 2), 0))
            ' Oemplus is the main-keyboard plus key, so it adds rather than acting as equals;
            ' equals comes only from Enter.
            Case Keys.Add, Keys.Oemplus                           'CLICK BUTTON PLUS
                Me.btnPlus.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnPlus.Location.X + btnPlus.Size.Width / 2), CInt(btnPlus.Location.Y + btnPlus.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnPlus.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnPlus.Location.X + btnPlus.Size.Width / 2), CInt(btnPlus.Location.Y + btnPlus.Size.Height / 2), 0))
            Case Keys.Enter, Keys.Return                     'CLICK BUTTON EQUALS
                Me.btnEquals.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnEquals.Location.X + btnEquals.Size.Width / 2), CInt(btnEquals.Location.Y + btnEquals.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnEquals.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnEquals.Location.X + btnEquals.Size.Width / 2), CInt(btnEquals.Location.Y + btnEquals.Size.Height / 2), 0))
            Case Keys.Back                                  'CLICK BUTTON BACKSPACE
                Me.btnBS.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnBS.Location.X + btnBS.Size.Width / 2), CInt(btnBS.Location.Y + btnBS.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnBS.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnBS.Location.X + btnBS.Size.Width / 2), CInt(btnBS.Location.Y + btnBS.Size.Height / 2), 0))
            Case Keys.Escape                               'CLICK BUTTON CLEAR 
                Me.btnC.DoMouseDown(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnC.Location.X + btnC.Size.Width / 2), CInt(btnC.Location.Y + btnC.Size.Height / 2), 0))
                System.Threading.Thread.Sleep(250)
                Me.btnC.DoMouseUp(New MouseEventArgs(MouseButtons.Left, 1, CInt(btnC.Location.X + btnC.Size.Width / 2), CInt(btnC.Location.Y + btnC.Size.Height / 2), 0))
            Case Else 'Do nothing
        End Select

    End Sub
#End Region

#Region "NUMERIC ENTRY SUBROUTINE"
    ''' <summary>
    ''' Appends the pressed button's caption, a single digit, to the display. sender.text is
    ''' resolved late-bound, so every control handled here needs the digit as its Text. Example:
    ''' display "0", pressing 7 gives "7", then pressing 3 gives "73".
    ''' </summary>
    Private Sub NumericEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn0.MouseDown, btn1.MouseDown, btn2.MouseDown, btn3.MouseDown, btn4.MouseDown, btn5.MouseDown, btn6.MouseDown, btn7.MouseDown, btn8.MouseDown, btn9.MouseDown
        If ErrorRaised = True Then Exit Sub
        ' A 0 pressed while the display is exactly "0" is ignored. Because this test runs before
        ' ClearDisplay is handled, a 0 typed right after an operator whose left operand was 0 is
        ' ignored too: the display keeps 0 and NumberEntered stays False.
        If OutputWindow.Text = "0" And sender.text = "0" Then Exit Sub 'PREVENT MULTIPLE ZEROS 

        ' First digit after an operator or result: empties the display so the new number replaces
        ' the one shown.
        If ClearDisplay Then
            OutputWindow.Text = ""
            ClearDisplay = False
        End If

        ' Replaces a lone leading 0 rather than appending to it, so 0 then 5 gives "5" and not
        ' "05"; "0." is not affected because the test is for exactly "0".
        If OutputWindow.Text = "0" And sender.text <> "0" Then OutputWindow.Text = "" 'DISPLAY ONLY ONE ZERO ON STARTUP
        OutputWindow.Text &= sender.text
        NumberEntered = True
    End Sub

#End Region

#Region "OPERATION ENTRY SUBROUTINE"
    ''' <summary>
    ''' Operation holds the pending operator caption, and "" means none. Example: 2 + 3 x 4 = shows 5
    ''' at "x" (Operand1 "5", Operation "x") and 20 at "=". An "=" pressed with nothing pending is
    ''' stored as the operator; PerformOperation has no case for it, so the next step keeps the
    ''' display as it is.
    ''' </summary>
    Private Sub OperationEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPlus.MouseDown, btnMinus.MouseDown, btnDivide.MouseDown, btnMultiply.MouseDown, btnEquals.MouseDown
        If ErrorRaised = True Then Exit Sub
        ' No pending operator: the shown number becomes the left operand and this caption becomes
        ' the pending operator. Only ClearDisplay is set, so the display keeps showing the operand
        ' until a digit arrives.
        If Operation = "" Then

            Operand1 = OutputWindow.Text
            ClearDisplay = True
            Operation = sender.text 'HOLDS THE OPERATION VALUE
            NumberEntered = False
        Else

            ' An operator key pressed again before any new digit, while the display still shows
            ' the value of Operand1.
            If Not NumberEntered Then        'IF NUMBER HAS NOT BEEN ENTERED IN THE NEW SEQUENCE
                If sender.text = "=" Then    'BUT USER HAS PRESSED EQUALS
                    ' Repeats the pending operator with the shown number as the right operand,
                    ' which here is Operand1 itself: 4 + = gives 8, and 3 x = gives 9.
                    PerformOperation(Operation) 'PERFORM LAST SPECIFIED OPERATION
                    If Not ErrorRaised Then ReInitializeCalc() 'CLEAR OUT CALCULATOR, BUT AN ERROR STAYS UNTIL C
                    Exit Sub
                Else                         'USER ENTERING ANOTHER OPERATION BEFORE ENTERING ANOTHER NUMBER
                    ' Only the operator changes, so 6 + - 2 = computes 6 - 2.
                    Operation = sender.text    'USES NEWLY SELECTED OPERATION, LEAVES OPERAND1 UNCHANGED
                End If
            Else
                ' A second operand has been typed, so the pending operator is applied and its
                ' result is chained as the new left operand. Example: 2 + 3 - shows 5, with
                ' Operand1 "5" and Operation "-".
                PerformOperation(Operation)
                Operand1 = OutputWindow.Text
                ClearDisplay = True
                Operation = sender.text
                ' After "=" the pending state is dropped, so the next operator starts a fresh
                ' calculation with the shown result as its left operand; ClearDisplay stays True,
                ' so a digit typed instead starts a new number.
                If sender.text = "=" And Not ErrorRaised Then
                    ReInitializeCalc()
                End If
            End If
        End If
    End Sub
#End Region

#Region "DELETE SUBROUTINE"
    ''' <summary>
    ''' Removes the last character of a number being typed. Results, and operands not typed since
    ''' the last operator, cannot be edited this way because NumberEntered is False for them.
    ''' </summary>
    Private Sub btnBS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBS.MouseDown
        If ErrorRaised = True Then Exit Sub
        If Not NumberEntered Then Exit Sub                  'NO NUMBERS SO CAN'T BACKSPACE IF NONE ARE THERE DUH!
        ' Deleting the only character leaves "0" rather than an empty display, which keeps the "0"
        ' tests in NumericEntry and btnDecimal_Click meaningful.
        If Len(OutputWindow.Text) = 1 Then                  'IF NUMBER OF CHARACTERS EQUAL 1, PUT 0 IN OUTPUT WINDOW
            OutputWindow.Text = "0"
            Exit Sub 'AFTER EXECUTION OF ONE CHARACTER CLEAR, DON'T CONTINUE SINCE NO CHARACTERS ARE LEFT
        End If

        ' Example: "123" becomes "12", and "1.5" becomes "1.".
        OutputWindow.Text = Microsoft.VisualBasic.Left(OutputWindow.Text, Len(OutputWindow.Text) - 1)

    End Sub
#End Region

#Region "CLEAR SUBROUTINES"

    ''' <summary>
    ''' Full reset of the display, the pending operation and the error flag, followed by restoring
    ''' the display font and colour that an error message changed. It does not test ErrorRaised, so
    ''' it is the one way out of an error.
    ''' </summary>
    Private Sub btnC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnC.Click
        OutputWindow.Text = "0"
        ReInitializeCalc()
        CheckAndResetFont()
    End Sub
    ''' <summary>
    ''' Clears only the shown number; Operand1 and the pending operator survive, so 5 + 7 CE 3 =
    ''' gives 8.
    ''' </summary>
    Private Sub btnCE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCE.Click
        If ErrorRaised = True Then Exit Sub
        OutputWindow.Text = "0"
    End Sub
#End Region

#Region "DECIMAL ENTRY SUBROUTINE"
    ''' <summary>
    ''' Adds a decimal point to the number being typed, or starts a new number as "0." when the
    ''' display is 0 or is waiting to be replaced. It does not set NumberEntered, so a number typed
    ''' as just "0." counts as not entered for OperationEntry and Backspace.
    ''' </summary>
    Private Sub btnDecimal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDecimal.MouseDown
        If ErrorRaised = True Then Exit Sub
        ' A second point in the same number is ignored; when a new number is due, the old text is
        ' replaced by "0." instead. Example: "2.5" shown after an operator becomes "0.", while
        ' "2.5" being typed stays "2.5".
        If InStr(OutputWindow.Text, ".", CompareMethod.Text) > 0 Then 'IF THE DECIMAL ALREADY EXISTS IN THE NUMBER
            If Not ClearDisplay Then Exit Sub                         'AND THE DISPLAY IS NOT CLEAR
            OutputWindow.Text = "0."                                  'SET OUTPUTWINDOW TO 0. 
            'CLEARDISPLAY MADE SURE THAT 0 WAS NOT DISPLAYED MORE THAN ONCE, SINCE 0 STILL EXISTS IN THE OUTPUTWINDOW
        End If

        ' Example: "0" becomes "0.", and "12" becomes "12.".
        If OutputWindow.Text = "0" Or ClearDisplay Then     'ATTACHS TO DECIMAL TO OUTPUTWINDOW TEXT CLEARED OR 0
            OutputWindow.Text = "0."
            ClearDisplay = False
        Else
            OutputWindow.Text &= "."                        'ATTACHS TO DECIMAL TO OUTPUTWINDOW CONTENTS
        End If

    End Sub
#End Region

#Region "SELECT TRIG MODE BY RBUTTON"

    ''' <summary>
    ''' Sets the angle mode from the sender's caption. The captions must be exactly "Deg", "Rad" and
    ''' "Grad"; any other caption leaves drg and the label unchanged.
    ''' </summary>
    Private Sub rbtnTrig_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnDeg.CheckedChanged, rbtnRad.CheckedChanged, rbtnGradians.CheckedChanged
        Select Case sender.text
            Case "Deg"
                drg = DEGREES
                lblDRG.Text = "Deg"
            Case "Rad"
                drg = RADIANS
                lblDRG.Text = "Rad"
            Case "Grad"
                drg = GRADIANS
                lblDRG.Text = "Grad"
        End Select

    End Sub
#End Region

#Region "INVERSE BUTTON PRESSED OR NOT"
    ''' <summary>
    ''' Toggles inverse mode by swapping the images, fonts, alignment and captions of the function
    ''' buttons. The new captions are what SingleCalculations_Click passes to PerformOperation, so
    ''' the square button then runs the square root case.
    ''' </summary>
    Private Sub cbxInv_MouseClick(ByVal sender As Object, ByVal e As EventArgs) Handles cbxInv.MouseClick
        If Not InvBtnState Then
            cbxInv.BackgroundImage = My.Resources.Green
            btnSin.ButtonImage = My.Resources.Orange
            btnCos.ButtonImage = My.Resources.Orange
            btnTan.ButtonImage = My.Resources.Orange
            btnSquared.ButtonImage = My.Resources.OrangeSqrRoot
            btnCubed.ButtonImage = My.Resources.OrangeSqrRoot
            btnSquared.Font = New Font("Tahoma", 8.5!, FontStyle.Bold)
            btnCubed.Font = New Font("Tahoma", 8.5!, FontStyle.Bold)
            btnSquared.TextAlign = ContentAlignment.MiddleLeft
            btnCubed.TextAlign = ContentAlignment.MiddleLeft
            ' These captions must match the Case strings in PerformOperation exactly, including
            ' the three spaces, or the button finds no case and does nothing.
            btnSquared.Text = "²" & "   x"
            btnCubed.Text = "³" & "   x"

            btnSin.Text = "Asn"
            btnCos.Text = "Acs"
            btnTan.Text = "Atn"
            InvBtnState = True
        Else
            cbxInv.BackgroundImage = My.Resources.Blue
            btnSin.ButtonImage = My.Resources.Blue
            btnCos.ButtonImage = My.Resources.Blue
            btnTan.ButtonImage = My.Resources.Blue
            btnSquared.ButtonImage = My.Resources.Blue
            btnCubed.ButtonImage = My.Resources.Blue
            btnSquared.Font = New Font("Tahoma", 8.25!, FontStyle.Bold)
            btnCubed.Font = New Font("Tahoma", 8.25!, FontStyle.Bold)
            btnSquared.TextAlign = ContentAlignment.MiddleCenter
            btnCubed.TextAlign = ContentAlignment.MiddleCenter
            btnSquared.Text = "x²"
            btnCubed.Text = "x³"

            btnSin.Text = "Sin"
            btnCos.Text = "Cos"
            btnTan.Text = "Tan"
            InvBtnState = False
        End If
    End Sub
#End Region

#Region "FUNCTIONS TO CLICK MOUSE"

    ''' <summary>
    ''' Sends a left press and release at the current cursor position; PressInvButton moves the
    ''' cursor first so that the click lands on cbxInv.
    ''' </summary>
    Sub MouseClickLeft()
        mouse_event(MOUSEEVENT_LEFTDOWN, 0, 0, 0, 0)
        mouse_event(MOUSEEVENT_LEFTUP, 0, 0, 0, 0)
    End Sub

    Sub MouseClickRight()
        mouse_event(MOUSEEVENT_RIGHTDOWN, 0, 0, 0, 0)
        mouse_event(MOUSEEVENT_RIGHTUP, 0, 0, 0, 0)
    End Sub
#End Region

#Region "SINGLE CALCULATIONS"

    ''' <summary>
    ''' Replaces the shown number with its reciprocal, then rounds the text to the number of
    ''' decimals it already shows, which trims float noise in the last digits. Zero is rejected as
    ''' division by zero; CDbl also throws on text it cannot parse, and that lands in the same
    ''' Catch.
    ''' </summary>
    Private Sub btnReciprocal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReciprocal.Click
        If ErrorRaised = True Then Exit Sub
        Try
            If CDbl(OutputWindow.Text) = 0 Then Throw New System.Exception
            OutputWindow.Text = (1 / Val(OutputWindow.Text)).ToString
            ClearDisplay = True
        Catch ex As Exception
            OutputWindow.Text = "Division by zero"
            OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
            OutputWindow.ForeColor = Color.Red
            ErrorRaised = True
            Exit Sub
        End Try

        'ROUNDS TO THE SAME NUMBER OF DECIMAL PLACES AS ORIGINAL EXPRESSION
        'SO AS TO PREVENT ROUNDING INFINITE REPEATING PATTERNS

        Dim DecimalPlaces, PositionOfDecimalInValue, PositionOfExponentInExpression, IntLengthOfExpression As Integer
        Dim ExpressionBeforeE, ExpressionAfterAndIncludingE As String

        ' A result in exponent form is split at the E: only the mantissa is rounded, and the
        ' exponent part is put back unchanged. Example: 1 / 100000 shows "1E-05"; the mantissa "1"
        ' has no point, so it rounds to 1 place and stays "1".
        PositionOfExponentInExpression = InStr(OutputWindow.Text, "E", CompareMethod.Text)
        If PositionOfExponentInExpression > 0 Then

            ExpressionBeforeE = Microsoft.VisualBasic.Left(OutputWindow.Text, PositionOfExponentInExpression - 1)
            ExpressionAfterAndIncludingE = Microsoft.VisualBasic.Right(OutputWindow.Text, Len(OutputWindow.Text) - PositionOfExponentInExpression + 1)

            PositionOfDecimalInValue = InStr(ExpressionBeforeE, ".", CompareMethod.Text)
            IntLengthOfExpression = Len(ExpressionBeforeE)
            ' The decimal count is the length minus the position of the point: "0.25" has its
            ' point at position 2 of 4, giving 2 places. With no point InStr returns 0, so the
            ' count is the whole length.
            DecimalPlaces = IntLengthOfExpression - PositionOfDecimalInValue
            ' Math.Round throws for more than 15 decimals, so long texts are capped at 15.
            If DecimalPlaces > 15 Then DecimalPlaces = 15
            ExpressionBeforeE = Math.Round(Val(ExpressionBeforeE), DecimalPlaces).ToString
            OutputWindow.Text = ExpressionBeforeE & ExpressionAfterAndIncludingE

        Else


            PositionOfDecimalInValue = InStr(OutputWindow.Text, ".", CompareMethod.Text)
            IntLengthOfExpression = Len(OutputWindow.Text)
            DecimalPlaces = IntLengthOfExpression - PositionOfDecimalInValue
            If DecimalPlaces > 15 Then DecimalPlaces = 15
            OutputWindow.Text = Math.Round(Val(OutputWindow.Text), DecimalPlaces).ToString


        End If


    End Sub
    ''' <summary>
    ''' Negates the shown number through Val, so "5" becomes "-5" and "-5" becomes "5". ClearDisplay
    ''' is not touched, so a number being typed can go on after the sign change.
    ''' </summary>
    Private Sub btnSign_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSign.Click
        If ErrorRaised = True Then Exit Sub
        OutputWindow.Text = (Val(OutputWindow.Text) * -1).ToString 'SO IT WILL FLIP SIGN OF NUMBER
    End Sub


    ''' <summary>
    ''' Sends the button's current caption to PerformOperation, so the same button runs the normal
    ''' or the inverse function according to the captions set by cbxInv_MouseClick.
    ''' </summary>
    Private Sub SingleCalculations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTan.Click, btnSin.Click, btnSquared.Click, btnPI.Click, btnCubed.Click, btnCos.Click
        If ErrorRaised = True Then Exit Sub
        PerformOperation(sender.text)
    End Sub

#End Region

#Region "MEMORY FUNCTIONS"

    ''' <summary>
    ''' Empties memory and hides the memory indicator.
    ''' </summary>
    Private Sub btnMemoryClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryClear.Click
        If ErrorRaised = True Then Exit Sub
        memoryVariable = 0
        lblMemory.Visible = False
    End Sub

    ''' <summary>
    ''' Shows the memory value in the display, keeping the previous display value in variable1
    ''' first. Neither ClearDisplay nor NumberEntered changes here, so what happens next depends on
    ''' their state before the recall.
    ''' </summary>
    Private Sub btnMemoryRecall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryRecall.Click
        If ErrorRaised = True Then Exit Sub
        variable1 = Val(OutputWindow.Text) 'ASSUME THAT THIS CORRECTLY READS FROM THE OUTPUTWINDOW
        OutputWindow.Text = memoryVariable.ToString
        fl = -1
    End Sub

    ''' <summary>
    ''' Stores the shown value; ClearDisplay makes the next digit start a new number.
    ''' </summary>
    Private Sub btnMemoryStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryStore.Click
        If ErrorRaised = True Then Exit Sub
        memoryVariable = Val(OutputWindow.Text)
        ClearDisplay = True
        ' A Double tests as True when it is non-zero, so storing 0 hides the indicator just as MC
        ' does.
        If memoryVariable Then                          'IF MEMORYVARIABLE IS ANYTHING BUT ZERO
            lblMemory.Visible = True
        Else
            lblMemory.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the shown value to memory: memory 5 and display 3 give 8. The indicator follows the new
    ''' total, so M+ and then M- with the same display value hide it again.
    ''' </summary>
    Private Sub btnMemoryPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryPlus.Click
        If ErrorRaised = True Then Exit Sub
        memoryVariable = memoryVariable + Val(OutputWindow.Text)
        ClearDisplay = True
        If memoryVariable Then
            lblMemory.Visible = True
        Else
            lblMemory.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Subtracts the shown value from memory: memory 8 and display 3 give 5, and a total of 0 hides
    ''' the indicator.
    ''' </summary>
    Private Sub btnMemoryMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMemoryMinus.Click
        If ErrorRaised = True Then Exit Sub
        memoryVariable = memoryVariable - Val(OutputWindow.Text)
        ClearDisplay = True
        If memoryVariable Then
            lblMemory.Visible = True
        Else
            lblMemory.Visible = False
        End If
    End Sub
#End Region

#Region "PERFORM OPERATIONS SUBROUTINE"
    ''' <summary>
    ''' Applies the operator named by op. The binary cases take Operand1 as the left operand and the
    ''' display as the right; the others work on the display alone. The result is written back to
    ''' the display as text. On a domain error or overflow, the display gets a message in a smaller
    ''' red font and ErrorRaised is set. A caption with no case, such as "=", leaves everything
    ''' unchanged.
    ''' </summary>
    Private Sub PerformOperation(ByVal op As String)
        Dim number1, number2, maxNumberOfDecimals As Integer
        Select Case op

            ' Val reads the leading number of each text and yields 0 for an empty one, so "" + 3
            ' gives 3.
            Case "+"
                OutputWindow.Text = (Val(Operand1) + Val(OutputWindow.Text)).ToString
            Case "-"
                number1 = InStr(Operand1, ".")
                number1 = Len(Operand1) - number1
                number2 = InStr(OutputWindow.Text, ".")
                number2 = Len(OutputWindow.Text) - number2
                maxNumberOfDecimals = Math.Max(number1, number2)
                If maxNumberOfDecimals > 15 Then maxNumberOfDecimals = 15
                ' Rounds to the larger count of decimals in the two texts, capped at 15 for
                ' Math.Round. "0.3" - "0.1" rounds 0.19999999999999998 to 1 place, giving 0.2.
                ' With no point, InStr is 0 and the count is the whole length. A text in exponent
                ' form such as "2E-09" has no such count, so the difference is not rounded then.
                If InStr(Operand1 & OutputWindow.Text, "E") > 0 Then
                    OutputWindow.Text = (Val(Operand1) - Val(OutputWindow.Text)).ToString
                Else
                    OutputWindow.Text = CStr(Math.Round(Val(Operand1) - Val(OutputWindow.Text), maxNumberOfDecimals, MidpointRounding.AwayFromZero))
                End If
            ' Divides Operand1 by the display; a zero divisor, or text CDbl cannot parse, ends in
            ' the division message without computing. Example: Operand1 "7" and display "2" give
            ' 3.5.
            Case "÷"
                Try
                    If CDbl(OutputWindow.Text) = 0 Then Throw New System.Exception
                    OutputWindow.Text = (Val(Operand1) / Val(OutputWindow.Text)).ToString
                Catch ex As Exception
                    OutputWindow.Text = "Division by zero"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    Exit Sub
                End Try


            ' A product too large for a Double becomes Infinity, which is turned into the Overflow
            ' message: 1E200 x 1E200 gives Overflow.
            Case "x"
                Try
                    If Double.IsInfinity(Val(Operand1) * Val(OutputWindow.Text)) Then Throw New System.Exception
                    OutputWindow.Text = (Val(Operand1) * Val(OutputWindow.Text)).ToString
                Catch ex As Exception
                    OutputWindow.Text = "Overflow"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    Exit Sub
                End Try

            Case "x²"
                Dim dblDummyCalc1 As Double = Val(OutputWindow.Text)
                Try
                    ' Squares through a plain product to test for Infinity first, so 1E200 squared
                    ' overflows, while 12 squared shows 144.
                    If Double.IsInfinity(dblDummyCalc1 * dblDummyCalc1) Then Throw New System.Exception
                    OutputWindow.Text = (Val(OutputWindow.Text) ^ 2).ToString
                    ClearDisplay = True
                Catch ex As Exception
                    OutputWindow.Text = "Overflow"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    Exit Sub
                End Try

            Case "x³"
                Dim dblDummyCalc2 As Double = Val(OutputWindow.Text)
                Try
                    ' The same check for cubes: 1E110 cubed exceeds the Double range and gives
                    ' Overflow.
                    If Double.IsInfinity(dblDummyCalc2 * dblDummyCalc2 * dblDummyCalc2) Then Throw New System.Exception
                    OutputWindow.Text = (Val(OutputWindow.Text) ^ 3).ToString
                    ClearDisplay = True
                Catch ex As Exception
                    OutputWindow.Text = "Overflow"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    Exit Sub
                End Try

            ' Square root, the inverse caption of x²; a negative input shows an error instead of
            ' NaN. The When filter catches only while the display is negative, which is exactly
            ' when the Throw runs.
            Case "²   x"
                Try
                    If Val(OutputWindow.Text) < 0 Then Throw New System.Exception
                    OutputWindow.Text = System.Math.Sqrt(Val(OutputWindow.Text)).ToString
                    ClearDisplay = True
                Catch ex As Exception When Val(OutputWindow.Text) < 0
                    OutputWindow.Text = "Square Root - Negative Number"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                End Try

                ' Leaves inverse mode by clicking cbxInv; the error path above has no Exit Sub, so
                ' this runs after both success and error.
                PressInvButton()

            ' Cube root by raising to the power 1/3, so 8 gives 2 apart from float rounding;
            ' negative input is refused in the same way as for the square root.
            Case "³   x"
                Try
                    If Val(OutputWindow.Text) < 0 Then Throw New System.Exception
                    OutputWindow.Text = (Val(OutputWindow.Text) ^ (1 / 3)).ToString
                    ClearDisplay = True
                Catch ex As Exception When Val(OutputWindow.Text) < 0
                    OutputWindow.Text = "Cube Root - Negative Number"
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                End Try

                PressInvButton()

            ' Converts the shown angle to radians, by π/180 for degrees or π/200 for gradians,
            ' then rounds to 12 places so values that should be exact lose their float residue.
            ' Example: sin 180° is about 1.22E-16 before rounding and 0 after.
            Case "Sin"
                Select Case drg
                    Case DEGREES
                        OutputWindow.Text = (Math.Round(Math.Sin(Val(OutputWindow.Text) * Math.PI / 180), 12)).ToString
                        ClearDisplay = True
                    Case RADIANS
                        OutputWindow.Text = (Math.Round(Math.Sin(Val(OutputWindow.Text)), 12)).ToString
                        ClearDisplay = True
                    Case GRADIANS
                        OutputWindow.Text = (Math.Round(Math.Sin(Val(OutputWindow.Text) * Math.PI / 200), 12)).ToString
                        ClearDisplay = True
                End Select

            ' Same conversion and rounding as Sin, so cos 90° comes out as 0.
            Case "Cos"
                Select Case drg
                    Case DEGREES
                        OutputWindow.Text = (Math.Round(Math.Cos(Val(OutputWindow.Text) * Math.PI / 180), 12)).ToString
                        ClearDisplay = True
                    Case RADIANS
                        OutputWindow.Text = (Math.Round(Math.Cos(Val(OutputWindow.Text)), 12)).ToString
                        ClearDisplay = True
                    Case GRADIANS
                        OutputWindow.Text = (Math.Round(Math.Cos(Val(OutputWindow.Text) * Math.PI / 200), 12)).ToString
                        ClearDisplay = True
                End Select

            ' Tangent with a guard near the poles: a raw result beyond ±1E14 is shown as the
            ' Infinity message instead of a huge number. Example: tan 90° computes to about
            ' 1.633E16 and is refused, while tan 45° rounds to 1.
            Case "Tan"

                Select Case drg
                    Case DEGREES
                        Try
                            'Pi / 2 = 90
                            Dim dblDummyCalc As Double = Math.Tan(Val(OutputWindow.Text) * Math.PI / 180)
                            If dblDummyCalc > 100000000000000 Or dblDummyCalc < -100000000000000 Then Throw New ArgumentException("Infinity")
                        Catch ex As ArgumentException
                            OutputWindow.Text = ex.Message
                            OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                            OutputWindow.ForeColor = Color.Red
                            ErrorRaised = True
                            Exit Sub
                        End Try

                        ' The tangent is computed again for display and rounded to 12 places like
                        ' Sin and Cos.
                        OutputWindow.Text = (Math.Round(Math.Tan(Val(OutputWindow.Text) * Math.PI / 180), 12)).ToString
                        ClearDisplay = True

                    Case RADIANS
                        Try
                            'Pi / 2 = 90
                            Dim dblDummyCalc As Double = Math.Tan(Val(OutputWindow.Text))
                            If dblDummyCalc > 100000000000000 Or dblDummyCalc < -100000000000000 Then Throw New ArgumentException("Infinity")
                        Catch ex As ArgumentException
                            OutputWindow.Text = ex.Message
                            OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                            OutputWindow.ForeColor = Color.Red
                            ErrorRaised = True
                            Exit Sub
                        End Try

                        OutputWindow.Text = (Math.Round(Math.Tan(Val(OutputWindow.Text)), 12)).ToString
                        ClearDisplay = True

                    Case GRADIANS
                        Try
                            'Pi / 2 = 90
                            Dim dblDummyCalc As Double = Math.Tan(Val(OutputWindow.Text) * Math.PI / 200)
                            If dblDummyCalc > 100000000000000 Or dblDummyCalc < -100000000000000 Then Throw New ArgumentException("Infinity")
                        Catch ex As ArgumentException
                            OutputWindow.Text = ex.Message
                            OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                            OutputWindow.ForeColor = Color.Red
                            ErrorRaised = True
                            Exit Sub
                        End Try

                        OutputWindow.Text = (Math.Round(Math.Tan(Val(OutputWindow.Text) * Math.PI / 200), 12)).ToString
                        ClearDisplay = True
                End Select

            ' Arcsine is defined only for inputs from -1 to 1; outside that range Math.Asin
            ' returns NaN, which is turned into an error message, so 2 fails.
            Case "Asn"
                Try
                    Dim dblDummyCalc As Double = Val(OutputWindow.Text)
                    If Double.IsNaN(Math.Asin(dblDummyCalc)) Then Throw New ArgumentException("Invalid Number Entered")
                Catch ex As Exception
                    OutputWindow.Text = ex.Message
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    ' Inverse mode is also left on the error path, before the early exit.
                    PressInvButton()
                    Exit Sub
                End Try

                Select Case drg
                    Case DEGREES
                        ' Converts the radian result back to the angle mode, by ×180/π for degrees
                        ' or ×200/π for gradians; asin 0.5 gives 30 degrees after rounding to 12
                        ' places.
                        OutputWindow.Text = (Math.Round(Math.Asin((Val(OutputWindow.Text))) * 180 / Math.PI, 12)).ToString
                        ClearDisplay = True
                    Case RADIANS
                        OutputWindow.Text = (Math.Round(Math.Asin((Val(OutputWindow.Text))), 12)).ToString
                        ClearDisplay = True
                    Case GRADIANS
                        OutputWindow.Text = (Math.Round(Math.Asin((Val(OutputWindow.Text))) * 200 / Math.PI, 12)).ToString
                        ClearDisplay = True
                End Select

                PressInvButton()

            Case "Acs"

                Try
                    Dim dblDummyCalc As Double = Val(OutputWindow.Text)
                    If Double.IsNaN(Math.Acos(dblDummyCalc)) Then Throw New ArgumentException("Invalid Number Entered")
                Catch ex As Exception
                    OutputWindow.Text = ex.Message
                    OutputWindow.Font = New Font(OutputWindow.Font.Name, 8, OutputWindow.Font.Style)
                    OutputWindow.ForeColor = Color.Red
                    ErrorRaised = True
                    PressInvButton()
                    Exit Sub
                End Try

                Select Case drg
                    Case DEGREES
                        OutputWindow.Text = (Math.Round(Math.Acos((Val(OutputWindow.Text))) * 180 / Math.PI, 12)).ToString
                        ClearDisplay = True
                    Case RADIANS
                        OutputWindow.Text = (Math.Round(Math.Acos((Val(OutputWindow.Text))), 12)).ToString
                        ClearDisplay = True
                    Case GRADIANS
                        OutputWindow.Text = (Math.Round(Math.Acos((Val(OutputWindow.Text))) * 200 / Math.PI, 12)).ToString
                        ClearDisplay = True
                End Select

                PressInvButton()

            ' Arctangent accepts any input, so it has no domain check; atan 1 gives 45 in degrees
            ' or 50 in gradians.
            Case "Atn"

                Select Case drg
                    Case DEGREES
                        OutputWindow.Text = (Math.Round(Math.Atan((Val(OutputWindow.Text))) * 180 / Math.PI, 12)).ToString
                        ClearDisplay = True
                    Case RADIANS
                        OutputWindow.Text = (Math.Round(Math.Atan((Val(OutputWindow.Text))), 12)).ToString
                        ClearDisplay = True
                    Case GRADIANS
                        OutputWindow.Text = (Math.Round(Math.Atan((Val(OutputWindow.Text))) * 200 / Math.PI, 12)).ToString
                        ClearDisplay = True
                End Select

                PressInvButton()

            ' Puts π in the display as a finished number: ClearDisplay makes the next digit
            ' replace it, and NumberEntered makes a following operator use it as the second
            ' operand.
            Case "π"

                OutputWindow.Text = Math.PI.ToString
                ClearDisplay = True
                NumberEntered = True

        End Select
    End Sub
#End Region

#Region "REINITIALIZE CALCULATOR"
    ''' <summary>
    ''' Drops the pending operation and any error. The display text, ClearDisplay and the font are
    ''' left to the caller, which is why btnC_Click sets the display and font itself.
    ''' </summary>
    Private Sub ReInitializeCalc()
        Operand1 = ""
        Operation = ""
        NumberEntered = False
        ErrorRaised = False
    End Sub
#End Region

#Region "Off Switch (Click)"
    ''' <summary>
    ''' Closing the form raises FormClosed, which unregisters the font.
    ''' </summary>
    Private Sub btnOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOff.Click
        Me.Close()
    End Sub
#End Region

#Region "MOVE FORM WITH MOUSE"
    ''' <summary>
    ''' Drag state in screen coordinates: the form's corners at the moment of the press and the
    ''' cursor's offset from its top-left corner.
    ''' </summary>
    Dim LeftX As Integer
    Dim TopLeftY As Integer
    Dim RightX As Integer
    Dim BottomRightY As Integer

    Dim MouseX As Integer
    Dim MouseY As Integer

    Dim DeltaX As Integer
    Dim DeltaY As Integer

    ''' <summary>
    ''' True between a press and a release on the form or its picture boxes; the MouseMove handlers
    ''' ignore movement at all other times.
    ''' </summary>
    Dim MouseBtnStatus As Boolean = False

    ''' <summary>
    ''' Starts a drag by recording how far the cursor is from the form's top-left, so later moves
    ''' keep that offset. Example: a form at (100, 100) with the cursor at (130, 110) gives a delta
    ''' of (30, 10). The form turns translucent while it is dragged.
    ''' </summary>
    Private Sub frmCalculator_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseDown

        LeftX = Location.X
        TopLeftY = Location.Y
        RightX = LeftX + Width
        BottomRightY = TopLeftY + Height

        'Grabs Mouse location
        MouseX = System.Windows.Forms.Cursor.Position.X
        MouseY = System.Windows.Forms.Cursor.Position.Y

        'Calculate the offset
        DeltaX = MouseX - LeftX
        DeltaY = MouseY - TopLeftY

        MouseBtnStatus = True
        If Me.Opacity <> 0.65 Then Me.Opacity = 0.65
    End Sub

    ''' <summary>
    ''' The same drag start for the logo and solar panel pictures; the cursor is read in screen
    ''' coordinates, so the offset is the same whichever control was pressed.
    ''' </summary>
    Private Sub pbxLogo_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxLogo.MouseDown, pbxSolarPanel.MouseDown
        LeftX = Location.X
        TopLeftY = Location.Y
        RightX = LeftX + Width
        BottomRightY = TopLeftY + Height

        'Grabs Mouse location
        MouseX = System.Windows.Forms.Cursor.Position.X
        MouseY = System.Windows.Forms.Cursor.Position.Y

        'Calculate the offset
        DeltaX = MouseX - LeftX
        DeltaY = MouseY - TopLeftY

        MouseBtnStatus = True
        If Me.Opacity <> 0.65 Then Me.Opacity = 0.65
    End Sub

    ''' <summary>
    ''' Ends the drag and restores full opacity.
    ''' </summary>
    Private Sub frmCalculator_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseUp
        MouseBtnStatus = False
        If Me.Opacity <> 1 Then Me.Opacity = 1
    End Sub

    Private Sub pbxLogo_MouseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxLogo.MouseUp, pbxSolarPanel.MouseUp
        MouseBtnStatus = False
        If Me.Opacity <> 1 Then Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Moves the form so the cursor keeps its recorded offset: with a delta of (30, 10), a cursor
    ''' at (200, 150) puts the form's top-left at (170, 140).
    ''' </summary>
    Private Sub frmCalculator_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseMove
        If Not MouseBtnStatus Then Exit Sub

        MouseX = System.Windows.Forms.Cursor.Position.X
        MouseY = System.Windows.Forms.Cursor.Position.Y

        Left = MouseX - DeltaX
        LeftX = Location.X
        Top = MouseY - DeltaY
        TopLeftY = Location.Y

    End Sub
    Private Sub pbxLogo_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbxLogo.MouseMove, pbxSolarPanel.MouseMove

        If Not MouseBtnStatus Then Exit Sub
        MouseX = System.Windows.Forms.Cursor.Position.X
        MouseY = System.Windows.Forms.Cursor.Position.Y

        Left = MouseX - DeltaX
        LeftX = Location.X
        Top = MouseY - DeltaY
        TopLeftY = Location.Y

    End Sub
#End Region

#Region "PRESS INV BUTTON"
    ''' <summary>
    ''' Turns inverse mode off by clicking cbxInv through system mouse input, so cbxInv_MouseClick
    ''' runs as for a user click. The cursor is moved to the box, clicked, and put back at its saved
    ''' position.
    ''' </summary>
    Sub PressInvButton()
        Dim oldMouseLocation As System.Drawing.Point

        ' Save the current mouse position so we can 
        ' restore it later. 
        oldMouseLocation = System.Windows.Forms.Cursor.Position

        Dim p As New Point
        ' Screen point inside cbxInv: the form location plus the control location plus half its
        ' size, 5 px right of centre. A form at (200, 100) with the box at (20, 50), sized 40 x
        ' 20, gives (245, 160).
        p.X = CInt(Me.Location.X + cbxInv.Location.X + (cbxInv.Width / 2) + 5)
        p.Y = CInt(Me.Location.Y + cbxInv.Location.Y + (cbxInv.Height / 2))
        System.Windows.Forms.Cursor.Position = p

        ' call mouse_event and perform the single left click. 
        Me.MouseClickLeft()

        ' Restore the mouse cursor to the original position. 
        System.Windows.Forms.Cursor.Position = oldMouseLocation
    End Sub
#End Region

#Region "CHECK AND RESET FONT"
    ''' <summary>
    ''' Undoes the error styling: error messages use an 8-point font and red text, so any font below
    ''' 14 is replaced by a 10-point font of the same name and style, and the text turns black
    ''' again.
    ''' </summary>
    Sub CheckAndResetFont()
        If OutputWindow.Font.Size < 14 Then
            OutputWindow.Font = New Font(OutputWindow.Font.Name, 10, OutputWindow.Font.Style)
            OutputWindow.ForeColor = Color.Black
        End If

    End Sub
#End Region

#Region "SOUND PLAY"
    ''' <summary>
    ''' Builds a SoundPlayer over an embedded resource stream on each call; it plays only while the
    ''' Static soundEnabled is True, and a playback failure is shown in a message box rather than
    ''' raised.
    ''' </summary>
    Private Sub PlayClick()

        Dim _asm As System.Reflection.Assembly
        _asm = System.Reflection.Assembly.GetExecutingAssembly()

        Dim _stream As System.IO.Stream = _
            _asm.GetManifestResourceStream("<ZenveRex>.1008245.bin")

        Dim _player As New System.Media.SoundPlayer(_stream)

        Static soundEnabled As Boolean = False

        If soundEnabled Then
            Try
                _player.Play()
            Catch ex As Exception
                MsgBox("Error: " & ex.ToString _
                    & vbCrLf & "Message: " & ex.Message.ToString _
                    & vbCrLf & vbCrLf & _
                    "          Press Okay to continue", MsgBoxStyle.Information, "Missing Sound File")
            End Try
        End If
        Exit Sub
    End Sub
#End Region

#Region "ANOTHER FIX FOR THE Visual Basic Button compatability ISSUE"
    ''' <summary>
    ''' Second handlers for the same MouseDown events, typed with MouseEventArgs. Both handlers run
    ''' on each press, but these bodies are empty, so the EventArgs handlers above do all the work.
    ''' </summary>
    Private Sub btnBS_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBS.MouseDown
        ' This sub prevents the invalid method declaration error caused by
        ' the fact that MouseDoubleClicks are not enabled
    End Sub
    Private Sub NumericEntry(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btn0.MouseDown, btn1.MouseDown, btn2.MouseDown, btn3.MouseDown, btn4.MouseDown, btn5.MouseDown, btn6.MouseDown, btn7.MouseDown, btn8.MouseDown, btn9.MouseDown
        ' This sub prevents the invalid method declaration error caused by
        ' the fact that MouseDoubleClicks are not enabled
    End Sub
    Private Sub btnDecimal_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDecimal.MouseDown
        ' This sub prevents the invalid method declaration error caused by
        ' the fact that MouseDoubleClicks are not enabled
    End Sub
    Private Sub OperationEntry(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDivide.MouseDown, btnMultiply.MouseDown, btnPlus.MouseDown, btnMinus.MouseDown, btnEquals.MouseDown
        ' This sub prevents the invalid method declaration error caused by
        ' the fact that MouseDoubleClicks are not enabled
    End Sub
#End Region

End Class
