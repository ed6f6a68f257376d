' Declares the field-definition dialog, a designer-generated partial form derived from
' BaseDialogForm, with its controls and working state: page index and first page, table and sheet
' ids, an XML config document, rt-table, data-domain and fill-standard collections, and name
' lists. The constructor builds the controls through InitializeComponent, and Dispose frees the
' component container before handing off to the base form. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports ESPrinter3
Imports CLDBCommon
Imports ClESRule
Imports ObtaTor.modPublic


Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class FieldDefinitionDialog
	Inherits ObtaTor.BaseDialogForm

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls through Handles clauses, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Private WithEvents SelTableButton As MetroFramework.Controls.MetroButton
    Private WithEvents HeadMarkOption1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents HeadMarkOption0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents TableHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents HeadMarkPanel As System.Windows.Forms.Panel
    Private WithEvents TableNameBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents AddOption As MetroFramework.Controls.MetroRadioButton
    Private WithEvents RtTabCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents MapOption As MetroFramework.Controls.MetroRadioButton
    Private WithEvents NewOption As MetroFramework.Controls.MetroRadioButton
    Private WithEvents CellsBox1 As MetroFramework.Controls.MetroTextBox
    Private WithEvents ColNumBox1 As MetroFramework.Controls.MetroTextBox
    Private WithEvents RowNumBox1 As MetroFramework.Controls.MetroTextBox
    Private WithEvents ColNumBox0 As MetroFramework.Controls.MetroTextBox
    Private WithEvents RowNumBox0 As MetroFramework.Controls.MetroTextBox
    Private WithEvents ToRightCheck1 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToDownCheck1 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToDownCheck0 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ToRightCheck0 As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StyleButton0 As System.Windows.Forms.Button
    Private WithEvents StyleButton1 As System.Windows.Forms.Button
    Private WithEvents StyleButton2 As System.Windows.Forms.Button
    Private WithEvents CellsHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents ColHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents RowHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents StyleHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents StyleGroup As System.Windows.Forms.GroupBox
    Private WithEvents DataTypeHintLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents PreviewPicture1 As System.Windows.Forms.PictureBox
    Private WithEvents CellsBox0 As MetroFramework.Controls.MetroTextBox
    Private WithEvents NameButton4 As System.Windows.Forms.Button
    Private WithEvents NameButton2 As System.Windows.Forms.Button
    Private WithEvents NameButton0 As System.Windows.Forms.Button
    Private WithEvents NameButton3 As System.Windows.Forms.Button
    Private WithEvents NameButton1 As System.Windows.Forms.Button
    Private WithEvents Label3Hint As MetroFramework.Controls.MetroLabel
    Private WithEvents Label4Hint As MetroFramework.Controls.MetroLabel
    Private WithEvents PreviewPicture0 As System.Windows.Forms.PictureBox
    Private WithEvents SetDataTypeButton As MetroFramework.Controls.MetroButton
    Private WithEvents DataTypeCombo As ControlLibrary.MyNoEditCbo
    Private WithEvents DataTypeLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents DataTypePanel As System.Windows.Forms.Panel
    Private WithEvents DeleteButton As MetroFramework.Controls.MetroButton
    Private WithEvents Grid As ControlLibrary.MyGrid
    Private WithEvents TitleLabel As MetroFramework.Controls.MetroLabel
    Private WithEvents PreviewPicture3 As System.Windows.Forms.PictureBox
    Private WithEvents CreateOption0 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents CreateOption1 As MetroFramework.Controls.MetroRadioButton
    Private WithEvents Label6Hint As MetroFramework.Controls.MetroLabel
    Private WithEvents PreviewPicture4 As System.Windows.Forms.PictureBox
    Private WithEvents PagePanel As System.Windows.Forms.Panel
    Private WithEvents CellsBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents ColNumBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents RowNumBox As MetroFramework.Controls.MetroTextBox
    ''' <summary>
    ''' Unlike the Private controls above, these Friend controls can be reached by other code in the
    ''' same assembly.
    ''' </summary>
    Friend WithEvents CancelCommandButton As MetroFramework.Controls.MetroButton
    Friend WithEvents PrevButton As MetroFramework.Controls.MetroButton
    Friend WithEvents Label2Hint As MetroFramework.Controls.MetroLabel
    Friend WithEvents MapTabBox As MetroFramework.Controls.MetroTextBox
    Friend WithEvents PicturePanel As System.Windows.Forms.Panel

	''' <summary>
	''' Const Short, so the value 4 is fixed at compile time and cannot change at run time.
	''' </summary>
	Private Const _styleCount As Short = 4
	Private _pageIndex As Integer
	Private _atFinalStep As Boolean
	''' <summary>
	''' The explicit 0 matches the Integer default; the other Integer fields start at 0 implicitly.
	''' </summary>
	Private _tableId As Integer = 0
	Private _sheetXml As String
	Private _rtId As String
	Private _baseName As String
	Private _isSimple As Boolean
	Private _definedTableId As Integer
	Private _firstPage As Integer
	Private _sheetId As Integer

	''' <summary>
	''' The document exists from construction, but _configElement and _tabStyle keep their defaults
	''' until code assigns them.
	''' </summary>
	Private _configDocument As System.Xml.XmlDocument = New System.Xml.XmlDocument
	Private _configElement As System.Xml.XmlElement
	Private _tabStyle As ObtaTor.CESEnum_TabStyle

	''' <summary>
	''' The repository and table collection are created with the form, while _currentRtTable and
	''' _dbTable stay Nothing until set, so they need a Nothing check before use.
	''' </summary>
	Private _tableRepo As New ESRtTableRepo
    Private _rtTables As New ESRtTables
    Private _currentRtTable As ESRtTable
    Private _dbTable As ESDBTable

	Private _dataDomains As New ESDataDomains
	Private _fillStandards As New ESFillStds

	''' <summary>
	''' ArrayList holds items as Object, so reading a name back needs a conversion, and Option
	''' Compare Text governs comparisons made on it in this file.
	''' </summary>
	Private _domainNames As New System.Collections.ArrayList
	Private _standardNames As New System.Collections.ArrayList

	Private _minRowCount As Integer = 0
	Private _directionName As String

  ''' <summary>
  ''' Stored as a packed Integer (hex &amp;HFFFF00), not a System.Drawing.Color, so it must be
  ''' converted before use where a Color is needed.
  ''' </summary>
  Private Const _highlightColor As Integer = 16776960

    ''' <summary>
    ''' InitializeComponent must run first, because until then every control field above is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is True, the call came from Dispose(), and managed objects may be
        ' released; on the finalizer path they are left alone.
        If disposing Then
            ' _components is Nothing if no container was ever created, so this check stops a null
            ' reference during teardown.
            If Not _components Is Nothing Then
                _components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the base form's cleanup happens whether or not
        ' disposing is True.
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
