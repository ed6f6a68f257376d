Option Compare Text

Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class PageSetupDialog
	Inherits ObtaTor.BaseDialogForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not _components Is Nothing Then
				_components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private _components As System.ComponentModel.IContainer
	Private Shadows WithEvents CancelButton As MetroFramework.Controls.MetroButton
	Private WithEvents OkButton As MetroFramework.Controls.MetroButton
	Private WithEvents PaperSizeCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents PaperHeightBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents PaperWidthBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents PaperHeightCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents PaperWidthCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents PaperSizeGroup As System.Windows.Forms.GroupBox
	Private WithEvents PortraitRadio As MetroFramework.Controls.MetroRadioButton
	Private WithEvents LandscapeRadio As MetroFramework.Controls.MetroRadioButton
	Private WithEvents OrientationGroup As System.Windows.Forms.GroupBox
	Private WithEvents MarginBottomBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents MarginRightBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents MarginLeftBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents MarginTopBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents MarginTopCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents MarginBottomCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents MarginLeftCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents MarginRightCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents MarginsGroup As System.Windows.Forms.GroupBox
	Private WithEvents IgnoreColorCheck As MetroFramework.Controls.MetroCheckBox
	Private WithEvents PrintGroup As System.Windows.Forms.GroupBox
	Private WithEvents CentimeterRadio As MetroFramework.Controls.MetroRadioButton
	Private WithEvents InchRadio As MetroFramework.Controls.MetroRadioButton
	Private WithEvents PointRadio As MetroFramework.Controls.MetroRadioButton
	Private WithEvents UnitGroup As System.Windows.Forms.GroupBox
	Private WithEvents SelectPaperButton As MetroFramework.Controls.MetroButton
	Private WithEvents PaperSizeBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents GeneralTab As System.Windows.Forms.TabPage
	Private WithEvents FooterRowsCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents FooterLabel As MetroFramework.Controls.MetroLabel
	Private WithEvents HeaderRowsCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents HeaderLabel As MetroFramework.Controls.MetroLabel
	Private WithEvents HeaderTextCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents FooterTextCaption As MetroFramework.Controls.MetroLabel
	Private WithEvents SetFooterButton As MetroFramework.Controls.MetroButton
	Private WithEvents RemoveFooterButton As MetroFramework.Controls.MetroButton
	Private WithEvents FooterBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents RemoveHeaderButton As MetroFramework.Controls.MetroButton
	Private WithEvents HeaderBox As MetroFramework.Controls.MetroTextBox
	Private WithEvents SetHeaderButton As MetroFramework.Controls.MetroButton
	Private WithEvents HeaderLineOne As MetroFramework.Controls.MetroLabel
	Private WithEvents HeaderLineZero As MetroFramework.Controls.MetroLabel
	Private WithEvents HeaderPicturePanel As System.Windows.Forms.Panel
	Private WithEvents FooterLineTwo As MetroFramework.Controls.MetroLabel
	Private WithEvents FooterLineThree As MetroFramework.Controls.MetroLabel
	Private WithEvents FooterPicturePanel As System.Windows.Forms.Panel
	Private WithEvents HeaderCellSelector As System.Windows.Forms.Button
	Private WithEvents FooterCellSelector As System.Windows.Forms.Button
	Private WithEvents FooterFixedCheck As MetroFramework.Controls.MetroCheckBox
	Private WithEvents ReportFooterFixedCheck As MetroFramework.Controls.MetroCheckBox
	Private WithEvents HeaderAndFooterTab As System.Windows.Forms.TabPage
	Private WithEvents PrintVarLabel As MetroFramework.Controls.MetroLabel
	Friend WithEvents GridVars As ControlLibrary.MyGrid
	Friend WithEvents OverprintCheck As MetroFramework.Controls.MetroCheckBox
	Friend WithEvents PrintFieldsBox As System.Windows.Forms.RichTextBox
	Friend WithEvents PrintAreaCaption As MetroFramework.Controls.MetroLabel
	Friend WithEvents SelectNotPrintButton As MetroFramework.Controls.MetroButton
	Friend WithEvents NotPrintFieldsBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents WebFooterBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents WebHeaderBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents WebFooterCaption As MetroFramework.Controls.MetroLabel
	Friend WithEvents RefreshHeightCheck As MetroFramework.Controls.MetroCheckBox
	Friend WithEvents ScalingGroup As System.Windows.Forms.GroupBox
	Friend WithEvents ZoomGroup As System.Windows.Forms.GroupBox
	Friend WithEvents ZoomType1Radio As MetroFramework.Controls.MetroRadioButton
	Friend WithEvents ZoomType0Radio As MetroFramework.Controls.MetroRadioButton
	Friend WithEvents ZoomPercentCaption As MetroFramework.Controls.MetroLabel
	Friend WithEvents FitTallCaption As MetroFramework.Controls.MetroLabel
	Friend WithEvents FitWideCaption As MetroFramework.Controls.MetroLabel
	Friend WithEvents ZoomBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents FitTallBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents FitWideBox As MetroFramework.Controls.MetroTextBox
	Friend WithEvents BulbButton As System.Windows.Forms.Button
	Friend WithEvents WaterMarkSettingButton As MetroFramework.Controls.MetroButton
	Friend WithEvents CustomWatermarkRadio As MetroFramework.Controls.MetroRadioButton
	Friend WithEvents SystemWatermarkRadio As MetroFramework.Controls.MetroRadioButton
	Friend WithEvents NoWatermarkRadio As MetroFramework.Controls.MetroRadioButton
	Friend WithEvents PreviewButton As MetroFramework.Controls.MetroButton
#End Region
	Private _expressionContext As String = ""
	Private _sheetNo As String = "1"
	Private _which As Integer = -1
	Private _propRoot As System.Xml.XmlElement
	Private _sheetNode As System.Xml.XmlElement
	Private _cellSelectorPrefix As String = "Sheet1"
	Private _isChanged As Boolean
	Private Const _defaultMarginValue As Integer = 30
	Private Const _maximumMarginValue As Integer = 42
	Private _currentPageTarget As PrinterForms.PropertyName
	Private _printFieldIds As String
	Private _notPrintFieldIds As String
	Private _cellComboEditor As System.Windows.Forms.DataGridViewComboBoxEditingControl
	Private _comboItems As ArrayList = New ArrayList()
	Private _waterMark As ESWaterMarking
	Private _activeTextBox As System.Windows.Forms.TextBox
	Private _cellFormatter As PrintExpressionForm = New PrintExpressionForm()
	Private _paper As ColumnInfo = Nothing
End Class
End Namespace
