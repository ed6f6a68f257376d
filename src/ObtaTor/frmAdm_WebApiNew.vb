' Runs a modal dialog that loads a named web API record from a repository and shows its URL,
' method, response text, flags and its request, header, query and response grids. ShowAndReturn
' stores the name and class id, looks up the class's full name, then opens the dialog, whose Load
' handler reads those fields. Load prepares the layout first, then either stops early with OK
' disabled or connects the repository and fills the controls. The caller gets back the name on OK,
' plus the add-new flag. Option Compare Text makes string comparisons such as the name checks
' case-insensitive.
Option Compare Text

Namespace ObtaTor
Partial Public Class frmAdm_WebApiNew
    Inherits BaseDialogForm

    Friend WithEvents MainTab As System.Windows.Forms.TabControl
    Friend WithEvents Page1 As System.Windows.Forms.TabPage
    Friend WithEvents Page2 As System.Windows.Forms.TabPage
    Friend WithEvents WizardBar As ControlLibrary.MyWizardBar
    Friend WithEvents Page3 As System.Windows.Forms.TabPage
    Friend WithEvents Page4 As System.Windows.Forms.TabPage
    Private WithEvents CaptionLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ApiUrlBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents SelectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents StdClassBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents NameBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label4 As MetroFramework.Controls.MetroLabel
    Private WithEvents MethodCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents Label5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Label6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents RequestTabs As System.Windows.Forms.TabControl
    Friend WithEvents RequestParamPage As System.Windows.Forms.TabPage
    Private WithEvents RequestGrid As ControlLibrary.MyGrid
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Private WithEvents Label10 As MetroFramework.Controls.MetroLabel
    Friend WithEvents ResponseTabs As System.Windows.Forms.TabControl
    Friend WithEvents ResponseJsonPage As System.Windows.Forms.TabPage
    Friend WithEvents ResponseText As System.Windows.Forms.RichTextBox
    Private WithEvents ParseResponseButton As MetroFramework.Controls.MetroButton
    Private WithEvents Label11 As MetroFramework.Controls.MetroLabel
    Friend WithEvents ResponseParamPage As System.Windows.Forms.TabPage
    Private WithEvents ResponseGrid As ControlLibrary.MyGrid
    Private WithEvents Label12 As MetroFramework.Controls.MetroLabel
    Private WithEvents DataSourceCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Private WithEvents Label14 As MetroFramework.Controls.MetroLabel
    Friend WithEvents DefinitionText As System.Windows.Forms.RichTextBox
    Private WithEvents OtherCanUpdateCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents RequestHeadersPage As System.Windows.Forms.TabPage
    Friend WithEvents AddHeaderRowButton As System.Windows.Forms.Button
    Friend WithEvents DeleteHeaderRowButton As System.Windows.Forms.Button
    Private WithEvents RequestHeadersGrid As ControlLibrary.MyGrid
    Private WithEvents Label13 As MetroFramework.Controls.MetroLabel
    Friend WithEvents RequestQueryPage As System.Windows.Forms.TabPage
    Friend WithEvents AddQueryRowButton As System.Windows.Forms.Button
    Friend WithEvents DeleteQueryRowButton As System.Windows.Forms.Button
    Private WithEvents RequestQueryGrid As ControlLibrary.MyGrid
    Private WithEvents Label7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents ResponseSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents RequestSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents AddParamButton As MetroFramework.Controls.MetroButton
    Private WithEvents ParseRequestButton As MetroFramework.Controls.MetroButton
    Friend WithEvents AddParamRowButton As System.Windows.Forms.Button
    Friend WithEvents DeleteParamRowButton As System.Windows.Forms.Button
    Friend WithEvents AddParamRespRowButton As System.Windows.Forms.Button
    Friend WithEvents DeleteParamRespRowButton As System.Windows.Forms.Button
    Private WithEvents RespTabNameCombo As ControlLibrary.MyNoEditCbo

    ''' <summary>
    ''' Lookup key for the record on load; copied back into the caller's ByRef name only when the
    ''' dialog closes with OK.
    ''' </summary>
    Dim _originalName As String
    ''' <summary>
    ''' Starts as an empty instance and is replaced by the repository result when a name is given,
    ''' so it can become Nothing if the lookup fails.
    ''' </summary>
    Dim _currentApi As ESWebApi = New ESWebApi
    Dim _webApiRepo As ESWebApiRepo = New ESWebApiRepo
    Dim _classId As Integer
    Dim _className As String
    ''' <summary>
    ''' Copied into the caller's addNew argument after the dialog closes, whatever the dialog
    ''' result.
    ''' </summary>
    Dim _addNewFlag As Boolean
    ''' <summary>
    ''' Set True for the whole Load handler; the early Exit Sub paths inside the Try return before
    ''' the reset at the end, so it stays True after them.
    ''' </summary>
    Private _isBusy As Boolean
    Private _responseRequired As Object = False
    Private _bodyRequired As Object = False
    ''' <summary>
    ''' Load treats Nothing and an empty collection alike: either way no record is read and OK is
    ''' disabled.
    ''' </summary>
    Dim _dataDomains As ESDataDomains

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' 显示
    ''' </summary>
    ''' <param name="name">调用值</param>
    Public Overloads Function ShowAndReturn(ByRef name As String, classId As Integer, Optional ByRef addNew As Boolean = False) As DialogResult
        Me._originalName = name
        Me._classId = classId

        ' A class id of 0 means no class, so the class box stays blank and no repository call is
        ' made.
        If Me._classId <> 0 Then
            Dim rpt As New ESWebApiClassRepo
            Dim itm As New ESWebApiClassItem
            ' The class repository is connected before GetOne is called on it.
            rpt.Connect(SessionContext.ConnState, "", "")
            itm = rpt.GetOne(Me._classId)
            Me._className = itm.FullName
        Else
            Me._className = ""
        End If
        StdClassBox.Text = Me._className

        '先显示数据，再联动判断，不然判断不出来，直接显示数据
        Me.ShowDialog()
        Dim dlgRst As System.Windows.Forms.DialogResult = Me.DialogResult

        ' On Cancel or any other result the caller's name is left as it was passed in.
        If dlgRst = System.Windows.Forms.DialogResult.OK Then
            name = Me._originalName
        End If
        '增加一个
        addNew = Me._addNewFlag
        Return dlgRst
    End Function

    ''' <summary>
    ''' 显示数据一开始
    ''' </summary>
    Private Sub LoadApiData(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Raised before any control is filled, so other handlers can tell that loading is under
        ' way.
        _isBusy = True

        Try
            '先控制显示
            Call Me.InitializeLayout()

            '没有数据的域，直接返回false，OK和cancel不可用
            If Me._dataDomains Is Nothing OrElse Me._dataDomains.Count = 0 Then
                Me.WizardBar.OkEnable(False)
                '禁止联动一次，读完了
                Exit Sub
            End If

            Me._webApiRepo.Connect(SessionContext.ConnState, "", "")

            ' An empty name means no existing record to show, so the controls keep their blank
            ' defaults.
            If Me._originalName <> "" Then
                '显示数据
                Me.NameBox.Text = Me._originalName
                ' The lookup uses the trimmed name, while the name box shows it untrimmed; for
                ' example, " Foo " is looked up as "Foo".
                Me._currentApi = Me._webApiRepo.GetOne(Trim(Me._originalName))

                If Me._currentApi Is Nothing Then
                    ' Shows the repository's own error for the failed lookup, then blocks OK so a
                    ' missing record cannot be confirmed.
                    Call ErrorControl.EchoError(Me._webApiRepo, 0)
                    Me.WizardBar.OkEnable(False)
                    '禁止联动一次，读完了
                    Exit Sub
                End If

                With Me._currentApi
                    Me.ApiUrlBox.Text = .ApiUrl
                    Me.ResponseText.Text = .ResponseData
                    Me.MethodCombo.SelectedItem = .Method
                    Me.OtherCanUpdateCheck.Checked = .OtherCanDesign
                    Me.DataSourceCheck.Checked = .IsDataSource
                    ' The data-source box can be changed only when the record has at least one
                    ' response table; with zero tables it stays disabled but still shows the
                    ' stored value.
                    Me.DataSourceCheck.Enabled = (.ResponseTabs.Count > 0)
                End With

                '读取所有动态请求参数
                Call Me.FillRequestGrid()
                '读取所有的动态配置参数
                Call Me.FillHeaderGrid()
                '读取所有动态查询参数
                Call Me.FillQueryParamGrid()
                '读取所有动态返回信息
                Call Me.FillResponseGrid()
            End If

        Catch ex As Exception
            ' Any exception is reported here, and because the Catch does not exit, the busy flag
            ' is still reset below.
            Call ErrorControl.EchoError(ex, -1, "", 0)
        End Try

        _isBusy = False
    End Sub

    ''' <summary>
    ''' 主界面加载
    ''' </summary>
    Private Sub InitializeLayout()
        '控制主界面
        Me.WizardBar.SetTab(Me.MainTab)
        ' The main tab control is handed to the wizard bar and then hidden.
        Me.MainTab.Visible = False

        ' Grid columns are set up before the search boxes are bound to their grids.
        Call Me.SetupGridColumns()
        '创建查询控件
        Me.RequestSearchBox.Grid = Me.RequestGrid
        Me.ResponseSearchBox.Grid = Me.ResponseGrid
    End Sub

End Class
End Namespace
