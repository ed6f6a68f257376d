' Holds the designer half of a wizard-style dialog for defining a web API entry, built on
' BaseDialogForm: a four-page tab control paired with a wizard bar, plus inputs for URL, name,
' class, HTTP method, request parameter, header and query grids, and response JSON and parameter
' views. The fields after the controls keep the editing state: the API object being edited, its
' repository, the selected class, busy, dirty and update flags, and the current wizard step. The
' constructor creates the controls before anything else, and Dispose releases the component
' container before handing off to the base form. Option Compare Text makes string comparisons in
' this file case-insensitive, so "GET" equals "get" in = and Like tests.
Option Compare Text

Namespace ExcelUI
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAdm_WebApiNew
    Inherits BaseDialogForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents so handlers in the class can attach to it with Handles
    ''' clauses; reassigning one of these fields moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents _mainTab As System.Windows.Forms.TabControl
    Friend WithEvents _tabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents _wizardBar As ControlLibrary.MyWizardBar
    Friend WithEvents _tabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents _tabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents _captionLabel As MetroFramework.Controls.MetroLabel
    Friend WithEvents _apiUrlBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _label1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _selectClassButton As MetroFramework.Controls.MetroButton
    Friend WithEvents _stdClassBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _nameBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents _label2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _label3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _label4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _methodCombo As ControlLibrary.MyNoEditCbo
    Friend WithEvents _panel1 As System.Windows.Forms.Panel
    Friend WithEvents _label5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _panel2 As System.Windows.Forms.Panel
    Friend WithEvents _label6 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _requestTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _requestParamPage As System.Windows.Forms.TabPage
    Friend WithEvents _requestGrid As ControlLibrary.MyGrid
    Friend WithEvents _panel3 As System.Windows.Forms.Panel
    Friend WithEvents _label10 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _responseTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _responseJsonPage As System.Windows.Forms.TabPage
    Friend WithEvents _responseText As System.Windows.Forms.RichTextBox
    Friend WithEvents _parseResponseButton As MetroFramework.Controls.MetroButton
    Friend WithEvents _label11 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _responseParamPage As System.Windows.Forms.TabPage
    Friend WithEvents _responseGrid As ControlLibrary.MyGrid
    Friend WithEvents _label12 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _dataSourceCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _panel4 As System.Windows.Forms.Panel
    Friend WithEvents _label14 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _defaultTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents _otherCanUpdateCheck As MetroFramework.Controls.MetroCheckBox
    Friend WithEvents _requestHeadersPage As System.Windows.Forms.TabPage
    Friend WithEvents _addHeaderRowButton As System.Windows.Forms.Button
    Friend WithEvents _deleteHeaderRowButton As System.Windows.Forms.Button
    Friend WithEvents _requestHeadersGrid As ControlLibrary.MyGrid
    Friend WithEvents _label13 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _requestQueryPage As System.Windows.Forms.TabPage
    Friend WithEvents _addQueryRowButton As System.Windows.Forms.Button
    Friend WithEvents _deleteQueryRowButton As System.Windows.Forms.Button
    Friend WithEvents _requestQueryGrid As ControlLibrary.MyGrid
    Friend WithEvents _label7 As MetroFramework.Controls.MetroLabel
    Friend WithEvents _responseSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents _requestSearchBox As ControlLibrary.SearchBoxControl
    Friend WithEvents _addParamButton As MetroFramework.Controls.MetroButton
    Friend WithEvents _parseRequestButton As MetroFramework.Controls.MetroButton
    Friend WithEvents _addParamRowButton As System.Windows.Forms.Button
    Friend WithEvents _deleteParamRowButton As System.Windows.Forms.Button
    Friend WithEvents _addParamRespRowButton As System.Windows.Forms.Button
    Friend WithEvents _deleteParamRespRowButton As System.Windows.Forms.Button
    Friend WithEvents _respTabNameCombo As ControlLibrary.MyNoEditCbo

    Private _originalName As String
    ''' <summary>
    ''' Both the API object and its repository are created when the form is constructed, so they are
    ''' never Nothing before the form is loaded.
    ''' </summary>
    Private _currentApi As ESWebApi = New ESWebApi
    Private _webApiRepo As ESWebApiRepo = New ESWebApiRepo
    Private _classId As Integer
    Private _className As String
    ''' <summary>
    ''' Defaults matter here: a new form starts as not-adding, updatable and already dirty until
    ''' code elsewhere in the class changes these flags.
    ''' </summary>
    Private _addNewFlag As Boolean = False
    Private _isBusy As Boolean
    Private _canUpdate As Boolean = True
    Private _isDirty As Boolean = True

    ' for data source object
    Private _dataDomains As New ESDataDomains
    ''' <summary>
    ''' An untyped ArrayList, so each item read back is an Object and needs a cast.
    ''' </summary>
    Private _cboItems As ArrayList = New ArrayList

    Private _cboItemIndex As Integer = 0
    ''' <summary>
    ''' Starts at 0, the first wizard step.
    ''' </summary>
    Private _currentStep As Integer = 0
    ''' <summary>
    ''' These three are typed Object but hold a boxed Boolean False, so testing them in an If relies
    ''' on late-bound conversion from Object.
    ''' </summary>
    Private _lastRequestValue As Object = False
    Private _bodyRequired As Object = False
    Private _isLoading As Object = False

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this generated member.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Runs only on an explicit Dispose call, not from the finalizer, and only when the
        ' container was created; it frees the components registered in it.
        If Disposing AndAlso _components IsNot Nothing Then
            _components.Dispose()
        End If
        ' Always runs, so the base form releases its window handle and child controls even when
        ' there is no container.
        MyBase.Dispose(Disposing)
    End Sub
End Class
End Namespace
