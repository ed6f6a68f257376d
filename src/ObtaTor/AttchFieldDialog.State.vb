Option Compare Text

Namespace ObtaTor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class AttchFieldDialog
    Inherits ObtaTor.BaseDialogForm

    Private _components As System.ComponentModel.IContainer

    Private WithEvents BackButton As System.Windows.Forms.ToolStripButton
    Private WithEvents BackSeparator As ToolStripSeparator
    Private WithEvents FieldsButton As System.Windows.Forms.ToolStripButton
    Private WithEvents FieldsSeparator As ToolStripSeparator
    Private WithEvents PropButton As System.Windows.Forms.ToolStripButton
    Private WithEvents PropSeparator As ToolStripSeparator
    Private WithEvents LinkButton As System.Windows.Forms.ToolStripButton
    Private WithEvents LinkSeparator As ToolStripSeparator
    Private WithEvents UpButton As System.Windows.Forms.ToolStripButton
    Private WithEvents UpSeparator As ToolStripSeparator
    Private WithEvents DownButton As System.Windows.Forms.ToolStripButton
    Private WithEvents DownSeparator As ToolStripSeparator
    Private WithEvents RefInfoButton As System.Windows.Forms.ToolStripButton
    Private WithEvents RefInfoSeparator As ToolStripSeparator
    Private WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Private WithEvents DeleteSeparator As ToolStripSeparator
    Private WithEvents CreateButton As System.Windows.Forms.ToolStripButton
    Private WithEvents CreateSeparator As ToolStripSeparator
    Private WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Private WithEvents TableNameTextBox As MetroFramework.Controls.MetroTextBox
    Private WithEvents CreatedCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents StyleComboBox As ControlLibrary.MyNoEditCbo
    Private WithEvents ExtDownCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents ExtRightCheckBox As MetroFramework.Controls.MetroCheckBox
    Private WithEvents Label2 As MetroFramework.Controls.MetroLabel
    Private WithEvents Label3 As MetroFramework.Controls.MetroLabel
    Private WithEvents Frame3 As ControlLibrary.MyGroupBox
    Private WithEvents Frame2 As ControlLibrary.MyGroupBox
    Private WithEvents Label1 As MetroFramework.Controls.MetroLabel
    Private WithEvents TabPage0 As System.Windows.Forms.TabPage

    Private _rtId As String
    Private _toRtfId As Integer
    Private _isDirty As Boolean
    Private _deleteIds As String
    Private Const MaxItemCount As Integer = 500
    Private _nodeMenuTexts(7) As String
    Private _nodeToolbarItems(7) As String
    Private _currentNode As FormState
    Private _dataDomains As New ESDataDomains()
    Private _rtTables As New ESRtTables()
    Private _currentTable As ESRtTable
    Private _tableRepo As New ESRtTableRepo()
    Private _fieldRepo As New ESRtFieldRepo()
    Private _hasUnsavedChanges As Boolean
    Private _changeTrackingEnabled As Boolean
    Private _orderFieldIds(2) As Integer
    Private _orderTypeIndexes(2) As Integer
    Private _templateChanged As Boolean
    Private _domainItems As New System.Collections.ArrayList()
    Private _comboHelper As ControlLibrary.MyCbo

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal b As Boolean)
        If b Then
            If Not _components Is Nothing Then
                _components.Dispose()
            End If
        End If
        MyBase.Dispose(b)
    End Sub
End Class
End Namespace
