<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraFormManager1 = New Infragistics.Win.UltraWinForm.UltraFormManager(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me._frmLogin_UltraFormManager_Dock_Area_Left = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmLogin_UltraFormManager_Dock_Area_Right = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmLogin_UltraFormManager_Dock_Area_Top = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom = New Infragistics.Win.UltraWinForm.UltraFormDockArea()
        Me.btnLogin = New Infragistics.Win.Misc.UltraButton()
        Me.btnExit = New Infragistics.Win.Misc.UltraButton()
        Me.lblLanguage = New Infragistics.Win.Misc.UltraLabel()
        Me.lblEnvironment = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUserNo = New Infragistics.Win.Misc.UltraLabel()
        Me.lblPassword = New Infragistics.Win.Misc.UltraLabel()
        Me.txtPassword = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.txtUserNo = New Infragistics.Win.UltraWinEditors.UltraTextEditor()
        Me.cboEnvironment = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.cboLanguageMode = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.btnClearCache = New Infragistics.Win.Misc.UltraButton()
        Me.frmLogin_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.lblTitle2 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle3 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTitle1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblCopyright = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnvironment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLanguageMode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmLogin_Fill_Panel.ClientArea.SuspendLayout()
        Me.frmLogin_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraFormManager1
        '
        Me.UltraFormManager1.Form = Me
        Appearance6.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Appearance6.ForeColor = System.Drawing.Color.White
        Appearance6.TextHAlignAsString = "Left"
        Me.UltraFormManager1.FormStyleSettings.CaptionAreaAppearance = Appearance6
        Me.UltraFormManager1.FormStyleSettings.Style = Infragistics.Win.UltraWinForm.UltraFormStyle.Office2013
        Me.UltraFormManager1.StyleSetName = "LoginForm"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.Background_Login
        Me.PictureBox1.Location = New System.Drawing.Point(1, 31)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1022, 668)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        '_frmLogin_UltraFormManager_Dock_Area_Left
        '
        Me._frmLogin_UltraFormManager_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLogin_UltraFormManager_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmLogin_UltraFormManager_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Left
        Me._frmLogin_UltraFormManager_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLogin_UltraFormManager_Dock_Area_Left.FormManager = Me.UltraFormManager1
        Me._frmLogin_UltraFormManager_Dock_Area_Left.InitialResizeAreaExtent = 1
        Me._frmLogin_UltraFormManager_Dock_Area_Left.Location = New System.Drawing.Point(0, 31)
        Me._frmLogin_UltraFormManager_Dock_Area_Left.Name = "_frmLogin_UltraFormManager_Dock_Area_Left"
        Me._frmLogin_UltraFormManager_Dock_Area_Left.Size = New System.Drawing.Size(1, 668)
        Me._frmLogin_UltraFormManager_Dock_Area_Left.StyleSetName = "LoginForm"
        '
        '_frmLogin_UltraFormManager_Dock_Area_Right
        '
        Me._frmLogin_UltraFormManager_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLogin_UltraFormManager_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmLogin_UltraFormManager_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Right
        Me._frmLogin_UltraFormManager_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLogin_UltraFormManager_Dock_Area_Right.FormManager = Me.UltraFormManager1
        Me._frmLogin_UltraFormManager_Dock_Area_Right.InitialResizeAreaExtent = 1
        Me._frmLogin_UltraFormManager_Dock_Area_Right.Location = New System.Drawing.Point(1023, 31)
        Me._frmLogin_UltraFormManager_Dock_Area_Right.Name = "_frmLogin_UltraFormManager_Dock_Area_Right"
        Me._frmLogin_UltraFormManager_Dock_Area_Right.Size = New System.Drawing.Size(1, 668)
        Me._frmLogin_UltraFormManager_Dock_Area_Right.StyleSetName = "LoginForm"
        '
        '_frmLogin_UltraFormManager_Dock_Area_Top
        '
        Me._frmLogin_UltraFormManager_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLogin_UltraFormManager_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmLogin_UltraFormManager_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Top
        Me._frmLogin_UltraFormManager_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLogin_UltraFormManager_Dock_Area_Top.FormManager = Me.UltraFormManager1
        Me._frmLogin_UltraFormManager_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmLogin_UltraFormManager_Dock_Area_Top.Name = "_frmLogin_UltraFormManager_Dock_Area_Top"
        Me._frmLogin_UltraFormManager_Dock_Area_Top.Size = New System.Drawing.Size(1024, 31)
        Me._frmLogin_UltraFormManager_Dock_Area_Top.StyleSetName = "LoginForm"
        '
        '_frmLogin_UltraFormManager_Dock_Area_Bottom
        '
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinForm.DockedPosition.Bottom
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.FormManager = Me.UltraFormManager1
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.InitialResizeAreaExtent = 1
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 699)
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.Name = "_frmLogin_UltraFormManager_Dock_Area_Bottom"
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.Size = New System.Drawing.Size(1024, 1)
        Me._frmLogin_UltraFormManager_Dock_Area_Bottom.StyleSetName = "LoginForm"
        '
        'btnLogin
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(55, Byte), Integer))
        Appearance1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(39, Byte), Integer))
        Appearance1.ForeColor = System.Drawing.Color.White
        Me.btnLogin.Appearance = Appearance1
        Me.btnLogin.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(87, Byte), Integer))
        Appearance2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.btnLogin.HotTrackAppearance = Appearance2
        Me.btnLogin.Location = New System.Drawing.Point(45, 481)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.ShowFocusRect = False
        Me.btnLogin.ShowOutline = False
        Me.btnLogin.Size = New System.Drawing.Size(120, 40)
        Me.btnLogin.StyleSetName = "btnConfirm"
        Me.btnLogin.TabIndex = 3
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btnExit
        '
        Appearance9.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.btnExit.Appearance = Appearance9
        Me.btnExit.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Appearance12.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btnExit.HotTrackAppearance = Appearance12
        Me.btnExit.Location = New System.Drawing.Point(175, 481)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.ShowFocusRect = False
        Me.btnExit.ShowOutline = False
        Me.btnExit.Size = New System.Drawing.Size(120, 40)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnExit.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblLanguage
        '
        Appearance8.TextHAlignAsString = "Left"
        Me.lblLanguage.Appearance = Appearance8
        Me.lblLanguage.Location = New System.Drawing.Point(45, 137)
        Me.lblLanguage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(137, 20)
        Me.lblLanguage.TabIndex = 6
        Me.lblLanguage.Text = "Language"
        '
        'lblEnvironment
        '
        Appearance17.TextHAlignAsString = "Left"
        Me.lblEnvironment.Appearance = Appearance17
        Me.lblEnvironment.Location = New System.Drawing.Point(45, 220)
        Me.lblEnvironment.Margin = New System.Windows.Forms.Padding(0)
        Me.lblEnvironment.Name = "lblEnvironment"
        Me.lblEnvironment.Size = New System.Drawing.Size(137, 20)
        Me.lblEnvironment.TabIndex = 8
        Me.lblEnvironment.Text = "Environment"
        '
        'lblUserNo
        '
        Appearance13.TextHAlignAsString = "Left"
        Me.lblUserNo.Appearance = Appearance13
        Me.lblUserNo.Location = New System.Drawing.Point(45, 303)
        Me.lblUserNo.Margin = New System.Windows.Forms.Padding(0)
        Me.lblUserNo.Name = "lblUserNo"
        Me.lblUserNo.Size = New System.Drawing.Size(137, 20)
        Me.lblUserNo.TabIndex = 0
        Me.lblUserNo.Text = "UserNo"
        '
        'lblPassword
        '
        Appearance5.TextHAlignAsString = "Left"
        Me.lblPassword.Appearance = Appearance5
        Me.lblPassword.Location = New System.Drawing.Point(45, 386)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(137, 20)
        Me.lblPassword.TabIndex = 2
        Me.lblPassword.Text = "Password"
        '
        'txtPassword
        '
        Appearance3.Image = My.Resources.Resources.Lock_24
        Me.txtPassword.Appearance = Appearance3
        Me.txtPassword.Location = New System.Drawing.Point(45, 409)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtPassword.Size = New System.Drawing.Size(250, 30)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.TextRenderingMode = Infragistics.Win.TextRenderingMode.Advanced
        '
        'txtUserNo
        '
        Appearance4.Image = My.Resources.Resources.User_24
        Me.txtUserNo.Appearance = Appearance4
        Me.txtUserNo.Location = New System.Drawing.Point(45, 326)
        Me.txtUserNo.Name = "txtUserNo"
        Me.txtUserNo.Size = New System.Drawing.Size(250, 30)
        Me.txtUserNo.TabIndex = 1
        Me.txtUserNo.TextRenderingMode = Infragistics.Win.TextRenderingMode.Advanced
        '
        'cboEnvironment
        '
        Appearance7.Image = My.Resources.Resources.Gear_24
        Me.cboEnvironment.Appearance = Appearance7
        Me.cboEnvironment.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboEnvironment.Location = New System.Drawing.Point(45, 243)
        Me.cboEnvironment.Name = "cboEnvironment"
        Me.cboEnvironment.Size = New System.Drawing.Size(250, 30)
        Me.cboEnvironment.TabIndex = 5
        Me.cboEnvironment.TextRenderingMode = Infragistics.Win.TextRenderingMode.Advanced
        '
        'cboLanguageMode
        '
        Appearance10.Image = My.Resources.Resources.Global_24
        Me.cboLanguageMode.Appearance = Appearance10
        Me.cboLanguageMode.DropDownStyle = Infragistics.Win.DropDownStyle.DropDown
        Me.cboLanguageMode.Location = New System.Drawing.Point(45, 160)
        Me.cboLanguageMode.Name = "cboLanguageMode"
        Me.cboLanguageMode.Size = New System.Drawing.Size(250, 30)
        Me.cboLanguageMode.TabIndex = 4
        Me.cboLanguageMode.TextRenderingMode = Infragistics.Win.TextRenderingMode.Advanced
        '
        'btnClearCache
        '
        Appearance11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Appearance11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(91, Byte), Integer), CType(CType(183, Byte), Integer))
        Appearance11.ForeColor = System.Drawing.Color.White
        Me.btnClearCache.Appearance = Appearance11
        Me.btnClearCache.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Flat
        Appearance14.BackColor = System.Drawing.Color.FromArgb(CType(CType(60, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.btnClearCache.HotTrackAppearance = Appearance14
        Me.btnClearCache.Location = New System.Drawing.Point(175, 550)
        Me.btnClearCache.Name = "btnClearCache"
        Me.btnClearCache.ShowFocusRect = False
        Me.btnClearCache.ShowOutline = False
        Me.btnClearCache.Size = New System.Drawing.Size(119, 28)
        Me.btnClearCache.TabIndex = 13
        Me.btnClearCache.Text = "清除程式暫存"
        Me.btnClearCache.UseAppStyling = False
        Me.btnClearCache.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frmLogin_Fill_Panel
        '
        Appearance15.BackColor = System.Drawing.Color.White
        Me.frmLogin_Fill_Panel.Appearance = Appearance15
        '
        'frmLogin_Fill_Panel.ClientArea
        '
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblTitle2)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblTitle3)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblTitle1)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblCopyright)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.btnClearCache)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.cboLanguageMode)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.cboEnvironment)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.txtUserNo)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.txtPassword)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblPassword)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblUserNo)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblEnvironment)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.lblLanguage)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.btnExit)
        Me.frmLogin_Fill_Panel.ClientArea.Controls.Add(Me.btnLogin)
        Me.frmLogin_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmLogin_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Right
        Me.frmLogin_Fill_Panel.Location = New System.Drawing.Point(707, 31)
        Me.frmLogin_Fill_Panel.Name = "frmLogin_Fill_Panel"
        Me.frmLogin_Fill_Panel.Size = New System.Drawing.Size(316, 668)
        Me.frmLogin_Fill_Panel.TabIndex = 0
        '
        'lblTitle2
        '
        Appearance16.FontData.BoldAsString = "True"
        Appearance16.FontData.SizeInPoints = 24.0!
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(137, Byte), Integer), CType(CType(254, Byte), Integer))
        Appearance16.TextHAlignAsString = "Right"
        Me.lblTitle2.Appearance = Appearance16
        Me.lblTitle2.Location = New System.Drawing.Point(168, 84)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(25, 42)
        Me.lblTitle2.StyleSetName = "LoginForm"
        Me.lblTitle2.TabIndex = 74
        Me.lblTitle2.Text = "i"
        '
        'lblTitle3
        '
        Appearance18.FontData.BoldAsString = "True"
        Appearance18.FontData.SizeInPoints = 24.0!
        Me.lblTitle3.Appearance = Appearance18
        Me.lblTitle3.Location = New System.Drawing.Point(185, 84)
        Me.lblTitle3.Name = "lblTitle3"
        Me.lblTitle3.Size = New System.Drawing.Size(100, 47)
        Me.lblTitle3.StyleSetName = "LoginForm"
        Me.lblTitle3.TabIndex = 73
        Me.lblTitle3.Text = "MES"
        '
        'lblTitle1
        '
        Appearance19.FontData.Name = " "
        Appearance19.FontData.SizeInPoints = 24.0!
        Me.lblTitle1.Appearance = Appearance19
        Me.lblTitle1.Location = New System.Drawing.Point(29, 85)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(160, 50)
        Me.lblTitle1.StyleSetName = "LoginForm"
        Me.lblTitle1.TabIndex = 75
        Me.lblTitle1.Text = "歡迎使用"
        '
        'lblCopyright
        '
        Me.lblCopyright.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.TextHAlignAsString = "Right"
        Me.lblCopyright.Appearance = Appearance20
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Font = New System.Drawing.Font("微軟正黑體", 8.0!)
        Me.lblCopyright.Location = New System.Drawing.Point(122, 645)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(167, 16)
        Me.lblCopyright.StyleSetName = "LoginForm"
        Me.lblCopyright.TabIndex = 18
        Me.lblCopyright.Text = "Copyright © All rights reserved."
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmLogin_Fill_Panel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me._frmLogin_UltraFormManager_Dock_Area_Left)
        Me.Controls.Add(Me._frmLogin_UltraFormManager_Dock_Area_Right)
        Me.Controls.Add(Me._frmLogin_UltraFormManager_Dock_Area_Top)
        Me.Controls.Add(Me._frmLogin_UltraFormManager_Dock_Area_Bottom)
        Me.Font = New System.Drawing.Font("微軟正黑體", 10.0!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Intelligent Manufacturing Enterprise Solutions 6.0"
        CType(Me.UltraFormManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnvironment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLanguageMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmLogin_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.frmLogin_Fill_Panel.ClientArea.PerformLayout()
        Me.frmLogin_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraFormManager1 As Infragistics.Win.UltraWinForm.UltraFormManager
    Friend WithEvents _frmLogin_UltraFormManager_Dock_Area_Left As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmLogin_UltraFormManager_Dock_Area_Right As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmLogin_UltraFormManager_Dock_Area_Top As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents _frmLogin_UltraFormManager_Dock_Area_Bottom As Infragistics.Win.UltraWinForm.UltraFormDockArea
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents frmLogin_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents btnClearCache As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cboLanguageMode As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents cboEnvironment As Infragistics.Win.UltraWinEditors.UltraComboEditor
    Friend WithEvents txtUserNo As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents txtPassword As Infragistics.Win.UltraWinEditors.UltraTextEditor
    Friend WithEvents lblPassword As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblUserNo As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblEnvironment As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLanguage As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents btnExit As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btnLogin As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblCopyright As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle3 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle2 As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblTitle1 As Infragistics.Win.Misc.UltraLabel
End Class
