<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCalculator))
        Me.OutputWindow = New System.Windows.Forms.Label()
        Me.bgDRG = New System.Windows.Forms.GroupBox()
        Me.rbtnGradians = New System.Windows.Forms.RadioButton()
        Me.rbtnRad = New System.Windows.Forms.RadioButton()
        Me.rbtnDeg = New System.Windows.Forms.RadioButton()
        Me.lblMemory = New System.Windows.Forms.Label()
        Me.lblDRG = New System.Windows.Forms.Label()
        Me.pbxSolarPanel = New System.Windows.Forms.PictureBox()
        Me.pbxLogo = New System.Windows.Forms.PictureBox()
        Me.cbxInv = New System.Windows.Forms.CheckBox()
        Me.btnEquals = New ZenveRex.CustomButton()
        Me.btnDecimal = New ZenveRex.CustomButton()
        Me.btn0 = New ZenveRex.CustomButton()
        Me.btnSign = New ZenveRex.CustomButton()
        Me.btnMemoryMinus = New ZenveRex.CustomButton()
        Me.btnPlus = New ZenveRex.CustomButton()
        Me.btn3 = New ZenveRex.CustomButton()
        Me.btn2 = New ZenveRex.CustomButton()
        Me.btn1 = New ZenveRex.CustomButton()
        Me.btnMemoryPlus = New ZenveRex.CustomButton()
        Me.btnMinus = New ZenveRex.CustomButton()
        Me.btn6 = New ZenveRex.CustomButton()
        Me.btn5 = New ZenveRex.CustomButton()
        Me.btn4 = New ZenveRex.CustomButton()
        Me.btnMemoryStore = New ZenveRex.CustomButton()
        Me.btnMultiply = New ZenveRex.CustomButton()
        Me.btn9 = New ZenveRex.CustomButton()
        Me.btn8 = New ZenveRex.CustomButton()
        Me.btn7 = New ZenveRex.CustomButton()
        Me.btnMemoryRecall = New ZenveRex.CustomButton()
        Me.btnDivide = New ZenveRex.CustomButton()
        Me.btnCubed = New ZenveRex.CustomButton()
        Me.btnMemoryClear = New ZenveRex.CustomButton()
        Me.btnBS = New ZenveRex.CustomButton()
        Me.btnReciprocal = New ZenveRex.CustomButton()
        Me.btnSquared = New ZenveRex.CustomButton()
        Me.btnPI = New ZenveRex.CustomButton()
        Me.btnCE = New ZenveRex.CustomButton()
        Me.btnTan = New ZenveRex.CustomButton()
        Me.btnCos = New ZenveRex.CustomButton()
        Me.btnSin = New ZenveRex.CustomButton()
        Me.btnC = New ZenveRex.CustomButton()
        Me.btnOff = New ZenveRex.CustomButton()
        CType(Me.pbxSolarPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OutputWindow
        '
        Me.OutputWindow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OutputWindow.BackColor = System.Drawing.Color.LightGray
        Me.OutputWindow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OutputWindow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OutputWindow.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputWindow.ForeColor = System.Drawing.Color.Black
        Me.OutputWindow.Location = New System.Drawing.Point(3, 31)
        Me.OutputWindow.Name = "OutputWindow"
        Me.OutputWindow.Size = New System.Drawing.Size(202, 28)
        Me.OutputWindow.TabIndex = 0
        Me.OutputWindow.Text = "0"
        Me.OutputWindow.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'bgDRG
        '
        Me.bgDRG.Location = New System.Drawing.Point(5, 57)
        Me.bgDRG.Name = "bgDRG"
        Me.bgDRG.Size = New System.Drawing.Size(134, 26)
        Me.bgDRG.TabIndex = 34
        Me.bgDRG.TabStop = False
        '
        'rbtnGradians
        '
        Me.rbtnGradians.AutoSize = True
        Me.rbtnGradians.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnGradians.ForeColor = System.Drawing.Color.White
        Me.rbtnGradians.Location = New System.Drawing.Point(91, 67)
        Me.rbtnGradians.Name = "rbtnGradians"
        Me.rbtnGradians.Size = New System.Drawing.Size(42, 14)
        Me.rbtnGradians.TabIndex = 37
        Me.rbtnGradians.Text = "Grad"
        Me.rbtnGradians.UseVisualStyleBackColor = True
        '
        'rbtnRad
        '
        Me.rbtnRad.AutoSize = True
        Me.rbtnRad.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnRad.ForeColor = System.Drawing.Color.White
        Me.rbtnRad.Location = New System.Drawing.Point(51, 67)
        Me.rbtnRad.Name = "rbtnRad"
        Me.rbtnRad.Size = New System.Drawing.Size(39, 14)
        Me.rbtnRad.TabIndex = 36
        Me.rbtnRad.Text = "Rad"
        Me.rbtnRad.UseVisualStyleBackColor = True
        '
        'rbtnDeg
        '
        Me.rbtnDeg.AutoSize = True
        Me.rbtnDeg.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDeg.ForeColor = System.Drawing.Color.White
        Me.rbtnDeg.Location = New System.Drawing.Point(12, 67)
        Me.rbtnDeg.Name = "rbtnDeg"
        Me.rbtnDeg.Size = New System.Drawing.Size(39, 14)
        Me.rbtnDeg.TabIndex = 35
        Me.rbtnDeg.Text = "Deg"
        Me.rbtnDeg.UseVisualStyleBackColor = True
        '
        'lblMemory
        '
        Me.lblMemory.BackColor = System.Drawing.Color.LightGray
        Me.lblMemory.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemory.ForeColor = System.Drawing.Color.Black
        Me.lblMemory.Location = New System.Drawing.Point(5, 32)
        Me.lblMemory.Name = "lblMemory"
        Me.lblMemory.Size = New System.Drawing.Size(12, 10)
        Me.lblMemory.TabIndex = 42
        Me.lblMemory.Text = "M"
        '
        'lblDRG
        '
        Me.lblDRG.BackColor = System.Drawing.Color.LightGray
        Me.lblDRG.Font = New System.Drawing.Font("Tahoma", 6.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDRG.ForeColor = System.Drawing.Color.Black
        Me.lblDRG.Location = New System.Drawing.Point(178, 32)
        Me.lblDRG.Name = "lblDRG"
        Me.lblDRG.Size = New System.Drawing.Size(24, 10)
        Me.lblDRG.TabIndex = 46
        Me.lblDRG.Text = "Grad"
        Me.lblDRG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pbxSolarPanel
        '
        Me.pbxSolarPanel.BackColor = System.Drawing.Color.Brown
        Me.pbxSolarPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbxSolarPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbxSolarPanel.Image = My.Resources.Resources.CalculatorSolarPanel
        Me.pbxSolarPanel.Location = New System.Drawing.Point(93, 6)
        Me.pbxSolarPanel.Name = "pbxSolarPanel"
        Me.pbxSolarPanel.Size = New System.Drawing.Size(110, 18)
        Me.pbxSolarPanel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbxSolarPanel.TabIndex = 47
        Me.pbxSolarPanel.TabStop = False
        '
        'pbxLogo
        '
        Me.pbxLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbxLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbxLogo.Image = CType(resources.GetObject("pbxLogo.Image"), System.Drawing.Image)
        Me.pbxLogo.Location = New System.Drawing.Point(3, 0)
        Me.pbxLogo.Name = "pbxLogo"
        Me.pbxLogo.Size = New System.Drawing.Size(32, 30)
        Me.pbxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxLogo.TabIndex = 45
        Me.pbxLogo.TabStop = False
        '
        'cbxInv
        '
        Me.cbxInv.Appearance = System.Windows.Forms.Appearance.Button
        Me.cbxInv.AutoCheck = False
        Me.cbxInv.BackColor = System.Drawing.Color.Black
        Me.cbxInv.BackgroundImage = My.Resources.Resources.Blue
        Me.cbxInv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cbxInv.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cbxInv.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxInv.ForeColor = System.Drawing.Color.White
        Me.cbxInv.Location = New System.Drawing.Point(2, 157)
        Me.cbxInv.Name = "cbxInv"
        Me.cbxInv.Size = New System.Drawing.Size(40, 35)
        Me.cbxInv.TabIndex = 44
        Me.cbxInv.TabStop = False
        Me.cbxInv.Text = "Inv"
        Me.cbxInv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cbxInv.UseVisualStyleBackColor = False
        '
        'btnEquals
        '
        Me.btnEquals.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnEquals.ButtonBorderColor = System.Drawing.Color.White
        Me.btnEquals.ButtonImage = My.Resources.Resources.Grey
        Me.btnEquals.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnEquals.ButtonRadius = 0
        Me.btnEquals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEquals.ForeColor = System.Drawing.Color.White
        Me.btnEquals.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnEquals.Location = New System.Drawing.Point(166, 297)
        Me.btnEquals.Name = "btnEquals"
        Me.btnEquals.Size = New System.Drawing.Size(40, 35)
        Me.btnEquals.TabIndex = 33
        Me.btnEquals.Text = "="
        '
        'btnDecimal
        '
        Me.btnDecimal.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnDecimal.ButtonBorderColor = System.Drawing.Color.White
        Me.btnDecimal.ButtonImage = My.Resources.Resources.Grey
        Me.btnDecimal.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDecimal.ButtonRadius = 0
        Me.btnDecimal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDecimal.ForeColor = System.Drawing.Color.White
        Me.btnDecimal.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnDecimal.Location = New System.Drawing.Point(84, 297)
        Me.btnDecimal.Name = "btnDecimal"
        Me.btnDecimal.Size = New System.Drawing.Size(40, 35)
        Me.btnDecimal.TabIndex = 31
        Me.btnDecimal.Text = "."
        '
        'btn0
        '
        Me.btn0.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn0.ButtonBorderColor = System.Drawing.Color.White
        Me.btn0.ButtonImage = My.Resources.Resources.Grey
        Me.btn0.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn0.ButtonRadius = 0
        Me.btn0.ForeColor = System.Drawing.Color.White
        Me.btn0.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn0.Location = New System.Drawing.Point(2, 297)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(82, 35)
        Me.btn0.TabIndex = 30
        Me.btn0.Text = "0"
        '
        'btnSign
        '
        Me.btnSign.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnSign.ButtonBorderColor = System.Drawing.Color.White
        Me.btnSign.ButtonImage = My.Resources.Resources.Blue
        Me.btnSign.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSign.ButtonRadius = 0
        Me.btnSign.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSign.ForeColor = System.Drawing.Color.White
        Me.btnSign.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnSign.Location = New System.Drawing.Point(166, 262)
        Me.btnSign.Name = "btnSign"
        Me.btnSign.Size = New System.Drawing.Size(40, 35)
        Me.btnSign.TabIndex = 29
        Me.btnSign.Text = "±"
        '
        'btnMemoryMinus
        '
        Me.btnMemoryMinus.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMemoryMinus.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMemoryMinus.ButtonImage = My.Resources.Resources.Grey
        Me.btnMemoryMinus.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMemoryMinus.ButtonRadius = 0
        Me.btnMemoryMinus.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMemoryMinus.ForeColor = System.Drawing.Color.White
        Me.btnMemoryMinus.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMemoryMinus.Location = New System.Drawing.Point(2, 122)
        Me.btnMemoryMinus.Name = "btnMemoryMinus"
        Me.btnMemoryMinus.Size = New System.Drawing.Size(40, 35)
        Me.btnMemoryMinus.TabIndex = 5
        Me.btnMemoryMinus.Text = "M-"
        '
        'btnPlus
        '
        Me.btnPlus.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnPlus.ButtonBorderColor = System.Drawing.Color.White
        Me.btnPlus.ButtonImage = My.Resources.Resources.Grey
        Me.btnPlus.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPlus.ButtonRadius = 0
        Me.btnPlus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPlus.ForeColor = System.Drawing.Color.White
        Me.btnPlus.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnPlus.Location = New System.Drawing.Point(125, 297)
        Me.btnPlus.Name = "btnPlus"
        Me.btnPlus.Size = New System.Drawing.Size(40, 35)
        Me.btnPlus.TabIndex = 32
        Me.btnPlus.Text = "+"
        '
        'btn3
        '
        Me.btn3.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn3.ButtonBorderColor = System.Drawing.Color.White
        Me.btn3.ButtonImage = My.Resources.Resources.Grey
        Me.btn3.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn3.ButtonRadius = 0
        Me.btn3.ForeColor = System.Drawing.Color.White
        Me.btn3.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn3.Location = New System.Drawing.Point(84, 262)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(40, 35)
        Me.btn3.TabIndex = 27
        Me.btn3.Text = "3"
        '
        'btn2
        '
        Me.btn2.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn2.ButtonBorderColor = System.Drawing.Color.White
        Me.btn2.ButtonImage = My.Resources.Resources.Grey
        Me.btn2.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn2.ButtonRadius = 0
        Me.btn2.ForeColor = System.Drawing.Color.White
        Me.btn2.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn2.Location = New System.Drawing.Point(43, 262)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(40, 35)
        Me.btn2.TabIndex = 26
        Me.btn2.Text = "2"
        '
        'btn1
        '
        Me.btn1.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn1.ButtonBorderColor = System.Drawing.Color.White
        Me.btn1.ButtonImage = My.Resources.Resources.Grey
        Me.btn1.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn1.ButtonRadius = 0
        Me.btn1.ForeColor = System.Drawing.Color.White
        Me.btn1.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn1.Location = New System.Drawing.Point(2, 262)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(40, 35)
        Me.btn1.TabIndex = 25
        Me.btn1.Text = "1"
        '
        'btnMemoryPlus
        '
        Me.btnMemoryPlus.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMemoryPlus.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMemoryPlus.ButtonImage = My.Resources.Resources.Grey
        Me.btnMemoryPlus.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMemoryPlus.ButtonRadius = 0
        Me.btnMemoryPlus.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMemoryPlus.ForeColor = System.Drawing.Color.White
        Me.btnMemoryPlus.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMemoryPlus.Location = New System.Drawing.Point(43, 122)
        Me.btnMemoryPlus.Name = "btnMemoryPlus"
        Me.btnMemoryPlus.Size = New System.Drawing.Size(40, 35)
        Me.btnMemoryPlus.TabIndex = 6
        Me.btnMemoryPlus.Text = "M+"
        '
        'btnMinus
        '
        Me.btnMinus.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMinus.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMinus.ButtonImage = My.Resources.Resources.Grey
        Me.btnMinus.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMinus.ButtonRadius = 0
        Me.btnMinus.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinus.ForeColor = System.Drawing.Color.White
        Me.btnMinus.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMinus.Location = New System.Drawing.Point(125, 262)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Size = New System.Drawing.Size(40, 35)
        Me.btnMinus.TabIndex = 28
        Me.btnMinus.Text = "-"
        '
        'btn6
        '
        Me.btn6.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn6.ButtonBorderColor = System.Drawing.Color.White
        Me.btn6.ButtonImage = My.Resources.Resources.Grey
        Me.btn6.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn6.ButtonRadius = 0
        Me.btn6.ForeColor = System.Drawing.Color.White
        Me.btn6.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn6.Location = New System.Drawing.Point(84, 227)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(40, 35)
        Me.btn6.TabIndex = 22
        Me.btn6.Text = "6"
        '
        'btn5
        '
        Me.btn5.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn5.ButtonBorderColor = System.Drawing.Color.White
        Me.btn5.ButtonImage = My.Resources.Resources.Grey
        Me.btn5.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn5.ButtonRadius = 0
        Me.btn5.ForeColor = System.Drawing.Color.White
        Me.btn5.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn5.Location = New System.Drawing.Point(43, 227)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(40, 35)
        Me.btn5.TabIndex = 21
        Me.btn5.Text = "5"
        '
        'btn4
        '
        Me.btn4.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn4.ButtonBorderColor = System.Drawing.Color.White
        Me.btn4.ButtonImage = My.Resources.Resources.Grey
        Me.btn4.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn4.ButtonRadius = 0
        Me.btn4.ForeColor = System.Drawing.Color.White
        Me.btn4.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn4.Location = New System.Drawing.Point(2, 227)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(40, 35)
        Me.btn4.TabIndex = 20
        Me.btn4.Text = "4"
        '
        'btnMemoryStore
        '
        Me.btnMemoryStore.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMemoryStore.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMemoryStore.ButtonImage = My.Resources.Resources.Grey
        Me.btnMemoryStore.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMemoryStore.ButtonRadius = 0
        Me.btnMemoryStore.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMemoryStore.ForeColor = System.Drawing.Color.White
        Me.btnMemoryStore.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMemoryStore.Location = New System.Drawing.Point(84, 122)
        Me.btnMemoryStore.Name = "btnMemoryStore"
        Me.btnMemoryStore.Size = New System.Drawing.Size(40, 35)
        Me.btnMemoryStore.TabIndex = 7
        Me.btnMemoryStore.Text = "MS"
        '
        'btnMultiply
        '
        Me.btnMultiply.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMultiply.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMultiply.ButtonImage = My.Resources.Resources.Grey
        Me.btnMultiply.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMultiply.ButtonRadius = 0
        Me.btnMultiply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMultiply.ForeColor = System.Drawing.Color.White
        Me.btnMultiply.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMultiply.Location = New System.Drawing.Point(125, 227)
        Me.btnMultiply.Name = "btnMultiply"
        Me.btnMultiply.Size = New System.Drawing.Size(40, 35)
        Me.btnMultiply.TabIndex = 23
        Me.btnMultiply.Text = "x"
        '
        'btn9
        '
        Me.btn9.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn9.ButtonBorderColor = System.Drawing.Color.White
        Me.btn9.ButtonImage = My.Resources.Resources.Grey
        Me.btn9.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn9.ButtonRadius = 0
        Me.btn9.ForeColor = System.Drawing.Color.White
        Me.btn9.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn9.Location = New System.Drawing.Point(84, 192)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(40, 35)
        Me.btn9.TabIndex = 17
        Me.btn9.Text = "9"
        '
        'btn8
        '
        Me.btn8.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn8.ButtonBorderColor = System.Drawing.Color.White
        Me.btn8.ButtonImage = My.Resources.Resources.Grey
        Me.btn8.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn8.ButtonRadius = 0
        Me.btn8.ForeColor = System.Drawing.Color.White
        Me.btn8.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn8.Location = New System.Drawing.Point(43, 192)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(40, 35)
        Me.btn8.TabIndex = 16
        Me.btn8.Text = "8"
        '
        'btn7
        '
        Me.btn7.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btn7.ButtonBorderColor = System.Drawing.Color.White
        Me.btn7.ButtonImage = My.Resources.Resources.Grey
        Me.btn7.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn7.ButtonRadius = 0
        Me.btn7.ForeColor = System.Drawing.Color.White
        Me.btn7.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btn7.Location = New System.Drawing.Point(2, 192)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(40, 35)
        Me.btn7.TabIndex = 15
        Me.btn7.Text = "7"
        '
        'btnMemoryRecall
        '
        Me.btnMemoryRecall.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMemoryRecall.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMemoryRecall.ButtonImage = My.Resources.Resources.Grey
        Me.btnMemoryRecall.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMemoryRecall.ButtonRadius = 0
        Me.btnMemoryRecall.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMemoryRecall.ForeColor = System.Drawing.Color.White
        Me.btnMemoryRecall.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMemoryRecall.Location = New System.Drawing.Point(125, 122)
        Me.btnMemoryRecall.Name = "btnMemoryRecall"
        Me.btnMemoryRecall.Size = New System.Drawing.Size(40, 35)
        Me.btnMemoryRecall.TabIndex = 8
        Me.btnMemoryRecall.Text = "MR"
        '
        'btnDivide
        '
        Me.btnDivide.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnDivide.ButtonBorderColor = System.Drawing.Color.White
        Me.btnDivide.ButtonImage = My.Resources.Resources.Grey
        Me.btnDivide.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnDivide.ButtonRadius = 0
        Me.btnDivide.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDivide.ForeColor = System.Drawing.Color.White
        Me.btnDivide.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnDivide.Location = New System.Drawing.Point(125, 192)
        Me.btnDivide.Name = "btnDivide"
        Me.btnDivide.Size = New System.Drawing.Size(40, 35)
        Me.btnDivide.TabIndex = 18
        Me.btnDivide.Text = "÷"
        '
        'btnCubed
        '
        Me.btnCubed.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnCubed.ButtonBorderColor = System.Drawing.Color.White
        Me.btnCubed.ButtonImage = My.Resources.Resources.Blue
        Me.btnCubed.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCubed.ButtonRadius = 0
        Me.btnCubed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCubed.ForeColor = System.Drawing.Color.White
        Me.btnCubed.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnCubed.Location = New System.Drawing.Point(166, 192)
        Me.btnCubed.Name = "btnCubed"
        Me.btnCubed.Size = New System.Drawing.Size(40, 35)
        Me.btnCubed.TabIndex = 19
        Me.btnCubed.Text = "x³"
        '
        'btnMemoryClear
        '
        Me.btnMemoryClear.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnMemoryClear.ButtonBorderColor = System.Drawing.Color.White
        Me.btnMemoryClear.ButtonImage = My.Resources.Resources.Grey
        Me.btnMemoryClear.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMemoryClear.ButtonRadius = 0
        Me.btnMemoryClear.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMemoryClear.ForeColor = System.Drawing.Color.White
        Me.btnMemoryClear.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnMemoryClear.Location = New System.Drawing.Point(166, 122)
        Me.btnMemoryClear.Name = "btnMemoryClear"
        Me.btnMemoryClear.Size = New System.Drawing.Size(40, 35)
        Me.btnMemoryClear.TabIndex = 9
        Me.btnMemoryClear.Text = "MC"
        '
        'btnBS
        '
        Me.btnBS.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnBS.ButtonBorderColor = System.Drawing.Color.White
        Me.btnBS.ButtonImage = My.Resources.Resources.Red
        Me.btnBS.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBS.ButtonRadius = 0
        Me.btnBS.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBS.ForeColor = System.Drawing.Color.White
        Me.btnBS.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnBS.Location = New System.Drawing.Point(43, 87)
        Me.btnBS.Name = "btnBS"
        Me.btnBS.Size = New System.Drawing.Size(40, 35)
        Me.btnBS.TabIndex = 2
        Me.btnBS.Text = "BS"
        '
        'btnReciprocal
        '
        Me.btnReciprocal.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnReciprocal.ButtonBorderColor = System.Drawing.Color.White
        Me.btnReciprocal.ButtonImage = My.Resources.Resources.Blue
        Me.btnReciprocal.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnReciprocal.ButtonRadius = 0
        Me.btnReciprocal.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReciprocal.ForeColor = System.Drawing.Color.White
        Me.btnReciprocal.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnReciprocal.Location = New System.Drawing.Point(166, 227)
        Me.btnReciprocal.Name = "btnReciprocal"
        Me.btnReciprocal.Size = New System.Drawing.Size(40, 35)
        Me.btnReciprocal.TabIndex = 24
        Me.btnReciprocal.Text = "1/x"
        '
        'btnSquared
        '
        Me.btnSquared.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSquared.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnSquared.ButtonBorderColor = System.Drawing.Color.White
        Me.btnSquared.ButtonImage = My.Resources.Resources.Blue
        Me.btnSquared.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSquared.ButtonRadius = 0
        Me.btnSquared.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSquared.ForeColor = System.Drawing.Color.White
        Me.btnSquared.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnSquared.Location = New System.Drawing.Point(166, 157)
        Me.btnSquared.Name = "btnSquared"
        Me.btnSquared.Size = New System.Drawing.Size(40, 35)
        Me.btnSquared.TabIndex = 14
        Me.btnSquared.Text = "x²"
        '
        'btnPI
        '
        Me.btnPI.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnPI.ButtonBorderColor = System.Drawing.Color.White
        Me.btnPI.ButtonImage = My.Resources.Resources.Grey
        Me.btnPI.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnPI.ButtonRadius = 0
        Me.btnPI.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPI.ForeColor = System.Drawing.Color.White
        Me.btnPI.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnPI.Location = New System.Drawing.Point(2, 87)
        Me.btnPI.Name = "btnPI"
        Me.btnPI.Size = New System.Drawing.Size(40, 35)
        Me.btnPI.TabIndex = 10
        Me.btnPI.Text = "π"
        '
        'btnCE
        '
        Me.btnCE.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnCE.ButtonBorderColor = System.Drawing.Color.White
        Me.btnCE.ButtonImage = My.Resources.Resources.Red
        Me.btnCE.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCE.ButtonRadius = 0
        Me.btnCE.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCE.ForeColor = System.Drawing.Color.White
        Me.btnCE.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnCE.Location = New System.Drawing.Point(84, 87)
        Me.btnCE.Name = "btnCE"
        Me.btnCE.Size = New System.Drawing.Size(40, 35)
        Me.btnCE.TabIndex = 3
        Me.btnCE.Text = "CE"
        '
        'btnTan
        '
        Me.btnTan.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnTan.ButtonBorderColor = System.Drawing.Color.White
        Me.btnTan.ButtonImage = My.Resources.Resources.Blue
        Me.btnTan.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnTan.ButtonRadius = 0
        Me.btnTan.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTan.ForeColor = System.Drawing.Color.White
        Me.btnTan.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnTan.Location = New System.Drawing.Point(125, 157)
        Me.btnTan.Name = "btnTan"
        Me.btnTan.Size = New System.Drawing.Size(40, 35)
        Me.btnTan.TabIndex = 13
        Me.btnTan.Text = "Tan"
        '
        'btnCos
        '
        Me.btnCos.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnCos.ButtonBorderColor = System.Drawing.Color.White
        Me.btnCos.ButtonImage = My.Resources.Resources.Blue
        Me.btnCos.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCos.ButtonRadius = 0
        Me.btnCos.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCos.ForeColor = System.Drawing.Color.White
        Me.btnCos.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnCos.Location = New System.Drawing.Point(84, 157)
        Me.btnCos.Name = "btnCos"
        Me.btnCos.Size = New System.Drawing.Size(40, 35)
        Me.btnCos.TabIndex = 12
        Me.btnCos.Text = "Cos"
        '
        'btnSin
        '
        Me.btnSin.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnSin.ButtonBorderColor = System.Drawing.Color.White
        Me.btnSin.ButtonImage = My.Resources.Resources.Blue
        Me.btnSin.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSin.ButtonRadius = 0
        Me.btnSin.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSin.ForeColor = System.Drawing.Color.White
        Me.btnSin.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnSin.Location = New System.Drawing.Point(43, 157)
        Me.btnSin.Name = "btnSin"
        Me.btnSin.Size = New System.Drawing.Size(40, 35)
        Me.btnSin.TabIndex = 11
        Me.btnSin.Text = "Sin"
        '
        'btnC
        '
        Me.btnC.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnC.ButtonBorderColor = System.Drawing.Color.White
        Me.btnC.ButtonImage = My.Resources.Resources.Red
        Me.btnC.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnC.ButtonRadius = 0
        Me.btnC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC.ForeColor = System.Drawing.Color.White
        Me.btnC.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnC.Location = New System.Drawing.Point(125, 87)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(82, 35)
        Me.btnC.TabIndex = 4
        Me.btnC.Text = "C"
        '
        'btnOff
        '
        Me.btnOff.ButtonBackColor = System.Drawing.Color.Transparent
        Me.btnOff.ButtonBorderColor = System.Drawing.Color.White
        Me.btnOff.ButtonImage = My.Resources.Resources.Grey
        Me.btnOff.ButtonImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnOff.ButtonRadius = 0
        Me.btnOff.Font = New System.Drawing.Font("Tahoma", 6.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOff.ForeColor = System.Drawing.Color.White
        Me.btnOff.Gradient.Orientation = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
        Me.btnOff.Location = New System.Drawing.Point(145, 62)
        Me.btnOff.Name = "btnOff"
        Me.btnOff.Size = New System.Drawing.Size(60, 22)
        Me.btnOff.TabIndex = 48
        Me.btnOff.Text = "Off"
        Me.btnOff.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'frmCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(208, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOff)
        Me.Controls.Add(Me.pbxSolarPanel)
        Me.Controls.Add(Me.lblDRG)
        Me.Controls.Add(Me.pbxLogo)
        Me.Controls.Add(Me.cbxInv)
        Me.Controls.Add(Me.rbtnDeg)
        Me.Controls.Add(Me.rbtnRad)
        Me.Controls.Add(Me.rbtnGradians)
        Me.Controls.Add(Me.lblMemory)
        Me.Controls.Add(Me.btnEquals)
        Me.Controls.Add(Me.btnDecimal)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btnSign)
        Me.Controls.Add(Me.btnMemoryMinus)
        Me.Controls.Add(Me.btnPlus)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btnMemoryPlus)
        Me.Controls.Add(Me.btnMinus)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btnMemoryStore)
        Me.Controls.Add(Me.btnMultiply)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btnMemoryRecall)
        Me.Controls.Add(Me.btnDivide)
        Me.Controls.Add(Me.btnCubed)
        Me.Controls.Add(Me.btnMemoryClear)
        Me.Controls.Add(Me.btnBS)
        Me.Controls.Add(Me.btnReciprocal)
        Me.Controls.Add(Me.btnSquared)
        Me.Controls.Add(Me.btnPI)
        Me.Controls.Add(Me.btnCE)
        Me.Controls.Add(Me.btnTan)
        Me.Controls.Add(Me.btnCos)
        Me.Controls.Add(Me.btnSin)
        Me.Controls.Add(Me.btnC)
        Me.Controls.Add(Me.OutputWindow)
        Me.Controls.Add(Me.bgDRG)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Yellow
        CType(Me.pbxSolarPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OutputWindow As System.Windows.Forms.Label
    Friend WithEvents bgDRG As System.Windows.Forms.GroupBox
    Friend WithEvents btnC As CustomButton
    Friend WithEvents btnCE As CustomButton
    Friend WithEvents btnTan As CustomButton
    Friend WithEvents btnCos As CustomButton
    Friend WithEvents btnSin As CustomButton
    Friend WithEvents btnBS As CustomButton
    Friend WithEvents btnReciprocal As CustomButton
    Friend WithEvents btnSquared As CustomButton
    Friend WithEvents btnPI As CustomButton
    Friend WithEvents btnDivide As CustomButton
    Friend WithEvents btnCubed As CustomButton
    Friend WithEvents btnMemoryClear As CustomButton
    Friend WithEvents btnMultiply As CustomButton
    Friend WithEvents btn9 As CustomButton
    Friend WithEvents btn8 As CustomButton
    Friend WithEvents btn7 As CustomButton
    Friend WithEvents btnMemoryRecall As CustomButton
    Friend WithEvents btnMinus As CustomButton
    Friend WithEvents btn6 As CustomButton
    Friend WithEvents btn5 As CustomButton
    Friend WithEvents btn4 As CustomButton
    Friend WithEvents btnMemoryStore As CustomButton
    Friend WithEvents btnPlus As CustomButton
    Friend WithEvents btn3 As CustomButton
    Friend WithEvents btn2 As CustomButton
    Friend WithEvents btn1 As CustomButton
    Friend WithEvents btnMemoryPlus As CustomButton
    Friend WithEvents btnEquals As CustomButton
    Friend WithEvents btnDecimal As CustomButton
    Friend WithEvents btn0 As CustomButton
    Friend WithEvents btnSign As CustomButton
    Friend WithEvents btnMemoryMinus As CustomButton
    Friend WithEvents rbtnGradians As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnRad As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDeg As System.Windows.Forms.RadioButton
    Friend WithEvents lblMemory As System.Windows.Forms.Label
    Friend WithEvents cbxInv As System.Windows.Forms.CheckBox
    Friend WithEvents pbxLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblDRG As System.Windows.Forms.Label
    Friend WithEvents pbxSolarPanel As System.Windows.Forms.PictureBox
    Friend WithEvents btnOff As CustomButton

End Class
