' Carries the state of the selected tree node and its data view as properties, on top of
' CurrentNodeBase. Every property is a plain wrapper over a private field with no validation or
' side effects, and each getter assigns to the property name, which is VB's implicit return value.
' DataKey fills NodeType, NodeKey, Conditions and Filters from a node id path, and until then they
' hold constructor or default values. Option Strict On applies in this file, so values assigned
' here need matching types.
Option Compare Text
Option Strict On
Option Explicit On
Imports ESCore3

Namespace ObtaTor
Public Class dataStateSet
    Inherits CurrentNodeBase

    ''' <summary>
    ''' Sets Conditions and Caption to "", the flags to False and Depth to 0. String properties not
    ''' set here, such as Filters, NodeKey, SortExpression and FilterText, start as Nothing, so test
    ''' them with String.IsNullOrEmpty rather than comparing to "".
    ''' </summary>
    Public Sub New()
        MyBase.New()
        
        Conditions = ""
        
        IsReadOnly = False
        IsEditable = False
        IsHidden = False
        IsVisible = False
        IsEnabled = False
        IsLocked = False
        IsChecked = False
        
        IsExpanded = False
        IsMarked = False
        IsPinned = False
        
        Caption = ""
        Depth = 0
        IsLoaded = False
    End Sub


    Private m_isLocked As Boolean
    Friend Property IsLocked As Boolean
        Get
            IsLocked = m_isLocked
        End Get
        Set(value As Boolean)
            m_isLocked = value
        End Set
    End Property
    Private m_isHidden As Boolean
    Friend Property IsHidden As Boolean
        Get
            IsHidden = m_isHidden
        End Get
        Set(value As Boolean)
            m_isHidden = value
        End Set
    End Property
    Private m_isChecked As Boolean
    Friend Property IsChecked As Boolean
        Get
            IsChecked = m_isChecked
        End Get
        Set(value As Boolean)
            m_isChecked = value
        End Set
    End Property
    Private m_caption As String
    Friend Property Caption As String
        Get
            Caption = m_caption
        End Get
        Set(value As String)
            m_caption = value
        End Set
    End Property
	''' <summary>
	''' IsFirstLoad, IsDirty, HasChildren, IsLeaf and Position are not touched by the constructor
	''' and start at False or 0.
	''' </summary>
	Private m_isFirstLoad As Boolean
	Friend Property IsFirstLoad As Boolean
		Get
			IsFirstLoad = m_isFirstLoad
		End Get
		Set(value As Boolean)
			m_isFirstLoad = value
		End Set
	End Property
	Private m_isDirty As Boolean
	Friend Property IsDirty As Boolean
		Get
			IsDirty = m_isDirty
		End Get
		Set(value As Boolean)
			m_isDirty = value
		End Set
	End Property
	
	''' <summary>
	''' PageIndex, PageSize, RowStart and RowEnd are stored independently, so setting one does not
	''' update the others.
	''' </summary>
	Private m_pageIndex As Integer
	Friend Property PageIndex As Integer
		Get
			PageIndex = m_pageIndex
		End Get
		Set(value As Integer)
			m_pageIndex = value
		End Set
	End Property
		
	Private m_pageSize As Integer
	Friend Property PageSize As Integer
		Get
			PageSize = m_pageSize
		End Get
		Set(value As Integer)
			m_pageSize = value
		End Set
	End Property
	
	Private m_rowStart As Integer
	Friend Property RowStart As Integer
		Get
			RowStart = m_rowStart
		End Get
		Set(value As Integer)
			m_rowStart = value
		End Set
	End Property
	
	Private m_rowEnd As Integer
	Friend Property RowEnd As Integer
		Get
			RowEnd = m_rowEnd
		End Get
		Set(value As Integer)
			m_rowEnd = value
		End Set
	End Property
	Private m_columnCount As Integer
	Friend Property ColumnCount As Integer
		Get
			ColumnCount = m_columnCount
		End Get
		Set(value As Integer)
			m_columnCount = value
		End Set
	End Property
	Private m_isEnabled As Boolean
	Friend Property IsEnabled As Boolean
		Get
			IsEnabled = m_isEnabled
		End Get
		Set(value As Boolean)
			m_isEnabled = value
		End Set
	End Property
	Private m_isVisible As Boolean
	Friend Property IsVisible As Boolean
		Get
			IsVisible = m_isVisible
		End Get
		Set(value As Boolean)
			m_isVisible = value
		End Set
	End Property
	
	Private m_isEditable As Boolean
	Friend Property IsEditable As Boolean
		Get
			IsEditable = m_isEditable
		End Get
		Set(value As Boolean)
			m_isEditable = value
		End Set
	End Property
	Private m_isReadOnly As Boolean
	Friend Property IsReadOnly As Boolean
		Get
			IsReadOnly = m_isReadOnly
		End Get
		Set(value As Boolean)
			m_isReadOnly = value
		End Set
	End Property
	Private m_sortExpression As String
	Friend Property SortExpression As String
		Get
			SortExpression = m_sortExpression
		End Get
		Set(value As String)
			m_sortExpression = value
		End Set
	End Property
	
	''' <summary>
	''' FilterText and Filters are separate fields, and LoadFilterText writes only Filters.
	''' </summary>
	Private m_filterText As String
	Friend Property FilterText As String
		Get
			FilterText = m_filterText
		End Get
		Set(value As String)
			m_filterText = value
		End Set
	End Property
	
	''' <summary>
	''' Holds the saved filter text loaded by DataKey.LoadFilterText, and is set to "" when loading
	''' fails.
	''' </summary>
	Private m_filters As String
	Friend Property Filters As String
		Get
			Filters = m_filters
		End Get
		Set(value As String)
			m_filters = value
		End Set
	End Property
	
	''' <summary>
	''' Holds the &lt;conds&gt; XML built by DataKey.BuildFilterConditions, or "" when no condition
	''' was added.
	''' </summary>
	Private m_conditions As String
	Friend Property Conditions As String
		Get
			Conditions = m_conditions
		End Get
		Set(value As String)
			m_conditions = value
		End Set
	End Property
	
	''' <summary>
	''' Holds the value part of the current node's key as parsed by TvNodeKey.ParseNodeKey.
	''' </summary>
	Private m_nodeKey As String
	Friend Property NodeKey As String
		Get
			NodeKey = m_nodeKey
		End Get
		Set(value As String)
			m_nodeKey = value
		End Set
	End Property
	
    Private m_nodeType As CESEnum_DataTvType

    ''' <summary>
    ''' Holds the type parsed from the current node's key, which can differ from the type passed to
    ''' BuildFilterConditions.
    ''' </summary>
    Friend Property NodeType As CESEnum_DataTvType
        Get
            NodeType = m_nodeType
        End Get
        Set(value As CESEnum_DataTvType)
            m_nodeType = value
        End Set

    End Property
	
	
	Private m_isExpanded As Boolean
	Friend Property IsExpanded As Boolean
		Get
			IsExpanded = m_isExpanded
		End Get
		Set(value As Boolean)
			m_isExpanded = value
		End Set
	End Property

	Private m_isMarked As Boolean
	Friend Property IsMarked As Boolean
		Get
			IsMarked = m_isMarked
		End Get
		Set(value As Boolean)
			m_isMarked = value
		End Set
	End Property
	Private m_isPinned As Boolean
	Friend Property IsPinned As Boolean
		Get
			IsPinned = m_isPinned
		End Get
		Set(value As Boolean)
			m_isPinned = value
		End Set
	End Property
	
	Private m_depth As Integer
	Friend Property Depth As Integer
		Get
			Depth = m_depth
		End Get
		Set(value As Integer)
			m_depth = value
		End Set
	End Property
	
	Private m_hasChildren As Boolean
	Friend Property HasChildren As Boolean
		Get
			HasChildren = m_hasChildren
		End Get
		Set(value As Boolean)
			m_hasChildren = value
		End Set
	End Property
	Private m_isLeaf As Boolean
	Friend Property IsLeaf As Boolean
		Get
			IsLeaf = m_isLeaf
		End Get
		Set(value As Boolean)
			m_isLeaf = value
		End Set
	End Property
	
	Private m_isLoaded As Boolean
	Friend Property IsLoaded As Boolean
		Get
			IsLoaded = m_isLoaded
		End Get
		Set(value As Boolean)
			m_isLoaded = value
		End Set
	End Property
	
	Private m_position As Integer
	Friend Property Position As Integer
		Get
			Position = m_position
		End Get
		Set(value As Integer)
			m_position = value
		End Set
	End Property
End Class
End Namespace
