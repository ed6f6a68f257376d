Imports MetroFramework
Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDgn_Exp
    Inherits BaseDialogForm

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDgn_Exp))
        Me.Button4 = New MetroFramework.Controls.MetroButton()
        Me.Button2 = New MetroFramework.Controls.MetroButton()
        Me.Button3 = New MetroFramework.Controls.MetroButton()
        Me.Button1 = New MetroFramework.Controls.MetroButton()
        Me.cmdChooseDataSource = New MetroFramework.Controls.MetroButton()
        Me.Button20 = New MetroFramework.Controls.MetroButton()
        Me.Label5 = New MetroFramework.Controls.MetroLabel()
        Me.Button19 = New MetroFramework.Controls.MetroButton()
        Me.txtExp = New System.Windows.Forms.TextBox()
        Me.Button18 = New MetroFramework.Controls.MetroButton()
        Me.cmdCancel = New MetroFramework.Controls.MetroButton()
        Me.Button17 = New MetroFramework.Controls.MetroButton()
        Me.cmdVerify = New MetroFramework.Controls.MetroButton()
        Me.Button16 = New MetroFramework.Controls.MetroButton()
        Me.NoticeLabel = New MetroFramework.Controls.MetroLabel()
        Me.Button15 = New MetroFramework.Controls.MetroButton()
        Me.cmdOk = New MetroFramework.Controls.MetroButton()
        Me.Button14 = New MetroFramework.Controls.MetroButton()
        Me.txtComment = New MetroFramework.Controls.MetroTextBox()
        Me.Button13 = New MetroFramework.Controls.MetroButton()
        Me.Label3 = New MetroFramework.Controls.MetroLabel()
        Me.Button12 = New MetroFramework.Controls.MetroButton()
        Me.Button9 = New MetroFramework.Controls.MetroButton()
        Me.Button11 = New MetroFramework.Controls.MetroButton()
        Me.Button10 = New MetroFramework.Controls.MetroButton()
        Me.Button8 = New MetroFramework.Controls.MetroButton()
        Me.Button7 = New MetroFramework.Controls.MetroButton()
        Me.Button6 = New MetroFramework.Controls.MetroButton()
        Me.Button5 = New MetroFramework.Controls.MetroButton()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.SplitPane = New System.Windows.Forms.SplitContainer()
        Me.tvType = New ControlLibrary.MyTree()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.btnCellSelector = New MetroFramework.Controls.MetroButton()
        Me.tvOption = New ControlLibrary.MyNewTree()
        Me.Label2 = New MetroFramework.Controls.MetroLabel()
        CType(Me.SplitPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPane.Panel1.SuspendLayout()
        Me.SplitPane.Panel2.SuspendLayout()
        Me.SplitPane.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Location = New System.Drawing.Point(441, 276)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(25, 25)
        Me.Button4.TabIndex = 40
        Me.Button4.Text = "/"
        Me.Button4.UseSelectable = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(391, 276)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(25, 25)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "-"
        Me.Button2.UseSelectable = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.Location = New System.Drawing.Point(416, 276)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(25, 25)
        Me.Button3.TabIndex = 39
        Me.Button3.Text = "*"
        Me.Button3.UseSelectable = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(366, 276)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(25, 25)
        Me.Button1.TabIndex = 37
        Me.Button1.Text = "+"
        Me.Button1.UseSelectable = True
        '
        'cmdChooseDataSource
        '
        Me.cmdChooseDataSource.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdChooseDataSource.Location = New System.Drawing.Point(9, 551)
        Me.cmdChooseDataSource.Name = "cmdChooseDataSource"
        Me.cmdChooseDataSource.Size = New System.Drawing.Size(92, 25)
        Me.cmdChooseDataSource.TabIndex = 60
        Me.cmdChooseDataSource.Tag = "R2724"
        Me.cmdChooseDataSource.Text = "选择数据源..."
        Me.cmdChooseDataSource.UseSelectable = True
        '
        'Button20
        '
        Me.Button20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button20.Location = New System.Drawing.Point(547, 326)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(50, 25)
        Me.Button20.TabIndex = 56
        Me.Button20.Tag = "6308"
        Me.Button20.Text = "not"
        Me.Button20.UseSelectable = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 356)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 20)
        Me.Label5.TabIndex = 57
        Me.Label5.Tag = "2706"
        Me.Label5.Text = "Expression:"
        '
        'Button19
        '
        Me.Button19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button19.Location = New System.Drawing.Point(547, 301)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(50, 25)
        Me.Button19.TabIndex = 55
        Me.Button19.Tag = "6307"
        Me.Button19.Text = "or"
        Me.Button19.UseSelectable = True
        '
        'txtExp
        '
        Me.txtExp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExp.Location = New System.Drawing.Point(9, 379)
        Me.txtExp.Multiline = True
        Me.txtExp.Name = "txtExp"
        Me.txtExp.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExp.Size = New System.Drawing.Size(602, 153)
        Me.txtExp.TabIndex = 58
        '
        'Button18
        '
        Me.Button18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button18.Location = New System.Drawing.Point(547, 276)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(50, 25)
        Me.Button18.TabIndex = 54
        Me.Button18.Tag = "6306"
        Me.Button18.Text = "and"
        Me.Button18.UseSelectable = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.Location = New System.Drawing.Point(528, 551)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.TabIndex = 61
        Me.cmdCancel.Tag = "2"
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseSelectable = True
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button17.Location = New System.Drawing.Point(516, 276)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(25, 25)
        Me.Button17.TabIndex = 53
        Me.Button17.Text = "&&"
        Me.Button17.UseSelectable = True
        '
        'cmdVerify
        '
        Me.cmdVerify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVerify.Location = New System.Drawing.Point(453, 551)
        Me.cmdVerify.Name = "cmdVerify"
        Me.cmdVerify.Size = New System.Drawing.Size(75, 25)
        Me.cmdVerify.TabIndex = 62
        Me.cmdVerify.Tag = "2707"
        Me.cmdVerify.Text = "Verify"
        Me.cmdVerify.UseSelectable = True
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.Location = New System.Drawing.Point(516, 301)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(25, 25)
        Me.Button16.TabIndex = 52
        Me.Button16.Text = "''"
        Me.Button16.UseSelectable = True
        '
        'NoticeLabel
        '
        Me.NoticeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.NoticeLabel.BackColor = System.Drawing.Color.Transparent
        Me.NoticeLabel.Location = New System.Drawing.Point(9, 535)
        Me.NoticeLabel.Name = "lblNotice"
        Me.NoticeLabel.Size = New System.Drawing.Size(304, 46)
        Me.NoticeLabel.TabIndex = 33
        '
        'Button15
        '
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button15.Location = New System.Drawing.Point(466, 326)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 25)
        Me.Button15.TabIndex = 51
        Me.Button15.Tag = "6304"
        Me.Button15.Text = "between"
        Me.Button15.UseSelectable = True
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(378, 551)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(75, 25)
        Me.cmdOk.TabIndex = 59
        Me.cmdOk.Tag = "1"
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseSelectable = True
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Location = New System.Drawing.Point(416, 326)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(50, 25)
        Me.Button14.TabIndex = 50
        Me.Button14.Tag = "6309"
        Me.Button14.Text = "in"
        Me.Button14.UseSelectable = True
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        '
        '
        Me.txtComment.CustomButton.Image = Nothing
        Me.txtComment.CustomButton.Location = New System.Drawing.Point(266, 1)
        Me.txtComment.CustomButton.Name = ""
        Me.txtComment.CustomButton.Size = New System.Drawing.Size(73, 73)
        Me.txtComment.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.txtComment.CustomButton.TabIndex = 1
        Me.txtComment.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.txtComment.CustomButton.UseSelectable = True
        Me.txtComment.CustomButton.Visible = False
        Me.txtComment.FontSize = MetroFramework.MetroTextBoxSize.Small
        Me.txtComment.Lines = New String(-1) {}
        Me.txtComment.Location = New System.Drawing.Point(9, 276)
        Me.txtComment.MaxLength = 32767
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtComment.ReadOnly = True
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtComment.SelectedText = ""
        Me.txtComment.SelectionLength = 0
        Me.txtComment.SelectionStart = 0
        Me.txtComment.ShortcutsEnabled = True
        Me.txtComment.Size = New System.Drawing.Size(340, 75)
        Me.txtComment.TabIndex = 35
        Me.txtComment.UseSelectable = True
        Me.txtComment.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.txtComment.WaterMarkFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        Me.txtComment.WordWrap = True
        '
        'Button13
        '
        Me.Button13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button13.Location = New System.Drawing.Point(366, 326)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(50, 25)
        Me.Button13.TabIndex = 49
        Me.Button13.Tag = "6305"
        Me.Button13.Text = "like"
        Me.Button13.UseSelectable = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(9, 257)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 20)
        Me.Label3.TabIndex = 34
        Me.Label3.Tag = "2704"
        Me.Label3.Text = "Function Description:"
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button12.FontSize = MetroFramework.MetroButtonSize.Small
        Me.Button12.Location = New System.Drawing.Point(491, 301)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(25, 25)
        Me.Button12.TabIndex = 48
        Me.Button12.Text = "<>"
        Me.Button12.UseSelectable = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.FontSize = MetroFramework.MetroButtonSize.Small
        Me.Button9.Location = New System.Drawing.Point(416, 301)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(25, 25)
        Me.Button9.TabIndex = 45
        Me.Button9.Text = ">="
        Me.Button9.UseSelectable = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.FontSize = MetroFramework.MetroButtonSize.Small
        Me.Button11.Location = New System.Drawing.Point(466, 301)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(25, 25)
        Me.Button11.TabIndex = 47
        Me.Button11.Text = "<="
        Me.Button11.UseSelectable = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.Location = New System.Drawing.Point(441, 301)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(25, 25)
        Me.Button10.TabIndex = 46
        Me.Button10.Text = "<"
        Me.Button10.UseSelectable = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button8.Location = New System.Drawing.Point(391, 301)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(25, 25)
        Me.Button8.TabIndex = 44
        Me.Button8.Text = ">"
        Me.Button8.UseSelectable = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.Location = New System.Drawing.Point(366, 301)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(25, 25)
        Me.Button7.TabIndex = 43
        Me.Button7.Text = "="
        Me.Button7.UseSelectable = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Location = New System.Drawing.Point(491, 276)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(25, 25)
        Me.Button6.TabIndex = 42
        Me.Button6.Text = "()"
        Me.Button6.UseSelectable = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(466, 276)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(25, 25)
        Me.Button5.TabIndex = 41
        Me.Button5.Text = "^"
        Me.Button5.UseSelectable = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(366, 257)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 36
        Me.Label4.Tag = "2705"
        Me.Label4.Text = "Operator:"
        '
        'SplitPane
        '
        Me.SplitPane.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitPane.Location = New System.Drawing.Point(10, 32)
        Me.SplitPane.Name = "spt"
        '
        'SplitPane.Panel1
        '
        Me.SplitPane.Panel1.Controls.Add(Me.tvType)
        Me.SplitPane.Panel1.Controls.Add(Me.Label1)
        Me.SplitPane.Panel1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        '
        'SplitPane.Panel2
        '
        Me.SplitPane.Panel2.Controls.Add(Me.btnCellSelector)
        Me.SplitPane.Panel2.Controls.Add(Me.tvOption)
        Me.SplitPane.Panel2.Controls.Add(Me.Label2)
        Me.SplitPane.Panel2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.SplitPane.Size = New System.Drawing.Size(602, 212)
        Me.SplitPane.SplitterDistance = 236
        Me.SplitPane.TabIndex = 63
        '
        'tvType
        '
        Me.tvType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvType.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.tvType.FullRowSelect = True
        Me.tvType.HideSelection = False
        Me.tvType.HotTracking = True
        Me.tvType.ItemHeight = 23
        Me.tvType.LeafOnly = False
        Me.tvType.Location = New System.Drawing.Point(0, 25)
        Me.tvType.MultiSelect = False
        Me.tvType.Name = "tvType"
        Me.tvType.ShowLines = False
        Me.tvType.Size = New System.Drawing.Size(236, 187)
        Me.tvType.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(0, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "2702"
        Me.Label1.Text = "Catagory:"
        '
        'btnCellSelector
        '
        Me.btnCellSelector.BackgroundImage = CType(resources.GetObject("btnCellSelector.BackgroundImage"), System.Drawing.Image)
        Me.btnCellSelector.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnCellSelector.Location = New System.Drawing.Point(3, 4)
        Me.btnCellSelector.Name = "btnCellSelector"
        Me.btnCellSelector.Size = New System.Drawing.Size(21, 21)
        Me.btnCellSelector.TabIndex = 65
        Me.btnCellSelector.Tag = ""
        Me.btnCellSelector.UseSelectable = True
        '
        'tvOption
        '
        Me.tvOption.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvOption.BackColor = System.Drawing.Color.FromArgb(CType(CType(130, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.tvOption.CreateNewTree = True
        Me.tvOption.HasBorder = True
        Me.tvOption.ImgTreeList = Nothing
        Me.tvOption.Location = New System.Drawing.Point(0, 25)
        Me.tvOption.Name = "tvOption"
        Me.tvOption.Scrollable = False
        Me.tvOption.SelectedNode = Nothing
        Me.tvOption.Size = New System.Drawing.Size(362, 187)
        Me.tvOption.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(30, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Tag = "2703"
        Me.Label2.Text = "Options:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmDgn_Exp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 596)
        Me.Controls.Add(Me.SplitPane)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdChooseDataSource)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.txtExp)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.cmdVerify)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.NoticeLabel)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.txtComment)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label4)
        Me.MaximizeBox = True
        Me.MinimumSize = New System.Drawing.Size(618, 572)
        Me.Name = "frmDgn_Exp"
        Me.Padding = New System.Windows.Forms.Padding(10, 35, 10, 20)
        Me.Tag = "2700"
        Me.Text = "输入表达式"
        Me.SplitPane.Panel1.ResumeLayout(False)
        Me.SplitPane.Panel1.PerformLayout()
        Me.SplitPane.Panel2.ResumeLayout(False)
        Me.SplitPane.Panel2.PerformLayout()
        CType(Me.SplitPane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPane.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Button4 As MetroFramework.Controls.MetroButton
    Private WithEvents Button2 As MetroFramework.Controls.MetroButton
    Private WithEvents Button3 As MetroFramework.Controls.MetroButton
    Private WithEvents Button1 As MetroFramework.Controls.MetroButton
    Private WithEvents cmdChooseDataSource As MetroFramework.Controls.MetroButton
    Private WithEvents Button20 As MetroFramework.Controls.MetroButton
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Private WithEvents Button19 As MetroFramework.Controls.MetroButton
    Private WithEvents txtExp As TextBox
    Private WithEvents Button18 As MetroFramework.Controls.MetroButton
    Private WithEvents cmdCancel As MetroFramework.Controls.MetroButton
    Private WithEvents Button17 As MetroFramework.Controls.MetroButton
    Private WithEvents cmdVerify As MetroFramework.Controls.MetroButton
    Private WithEvents Button16 As MetroFramework.Controls.MetroButton
    Friend WithEvents NoticeLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents Button15 As MetroFramework.Controls.MetroButton
    Private WithEvents cmdOk As MetroFramework.Controls.MetroButton
    Private WithEvents Button14 As MetroFramework.Controls.MetroButton
    Private WithEvents txtComment As MetroFramework.Controls.MetroTextBox
    Private WithEvents Button13 As MetroFramework.Controls.MetroButton
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Button12 As MetroFramework.Controls.MetroButton
    Private WithEvents Button9 As MetroFramework.Controls.MetroButton
    Private WithEvents Button11 As MetroFramework.Controls.MetroButton
    Private WithEvents Button10 As MetroFramework.Controls.MetroButton
    Private WithEvents Button8 As MetroFramework.Controls.MetroButton
    Private WithEvents Button7 As MetroFramework.Controls.MetroButton
    Private WithEvents Button6 As MetroFramework.Controls.MetroButton
    Private WithEvents Button5 As MetroFramework.Controls.MetroButton
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SplitPane As System.Windows.Forms.SplitContainer
    Private WithEvents tvType As ControlLibrary.MyTree
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents tvOption As ControlLibrary.MyNewTree
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents btnCellSelector As MetroFramework.Controls.MetroButton

End Class
End Namespace
