' Exposes a running Internet Explorer automation object as named properties, grouped by Category
' and Description attributes so a property grid can display and edit them. The constructor only
' stores the object it is given. Every getter reads the browser's current value on each call, and
' every setter writes straight through, so edits take effect on the live window at once. Nothing
' is cached or validated. Only ReadyState and Toolbar convert the value they pass along.
Imports System.ComponentModel
Namespace wrappers
	Public Class IEProperties
		''' <summary>
		''' Held for the wrapper's whole lifetime. Passing Nothing to the constructor makes every
		''' later property access fail with a NullReferenceException.
		''' </summary>
		Private ie As SHDocVw.InternetExplorer
		Public Sub New(ByVal value As SHDocVw.InternetExplorer)
			ie = value
		End Sub

		<Description("Shell browser's window handle")> _
		Public ReadOnly Property hWnd() As Long
			Get
				Return ie.HWND
			End Get
		End Property

		Public ReadOnly Property Name() As String
			Get
				Return ie.Name
			End Get
		End Property

		Public ReadOnly Property Type() As String
			Get
				Return ie.Type
			End Get
		End Property

		Public ReadOnly Property LocationName() As String
			Get
				Return ie.LocationName
			End Get
		End Property

		Public ReadOnly Property LocationURL() As String
			Get
				Return ie.LocationURL
			End Get
		End Property

		Public ReadOnly Property FullName() As String
			Get
				Return ie.FullName
			End Get
		End Property

		Public ReadOnly Property Path() As String
			Get
				Return ie.Path
			End Get
		End Property

		Public ReadOnly Property ReadyState() As String
			Get
				' Translates the COM ready-state enumeration into display text. A state outside
				' these five cases matches no branch, and the getter then returns Nothing.
				Select Case ie.ReadyState
					Case SHDocVw.tagREADYSTATE.READYSTATE_COMPLETE
						Return "Complete"
					Case SHDocVw.tagREADYSTATE.READYSTATE_INTERACTIVE
						Return "Interactive"
					Case SHDocVw.tagREADYSTATE.READYSTATE_LOADED
						Return "Loaded"
					Case SHDocVw.tagREADYSTATE.READYSTATE_LOADING
						Return "Loading"
					Case SHDocVw.tagREADYSTATE.READYSTATE_UNINITIALIZED
						Return "Uninitialized"
				End Select
			End Get
		End Property

		Public ReadOnly Property Busy() As Boolean
			Get
				Return ie.Busy
			End Get
		End Property

		<Category("Behavior")> _
		Public Property Visible() As Boolean
			Get
				Return ie.Visible
			End Get
			Set(ByVal Value As Boolean)
				ie.Visible = Value
			End Set
		End Property

		''' <summary>
		''' Top, Left, Height and Width pass window position and size to the browser unchanged, with
		''' no bounds or sign check.
		''' </summary>
		<Category("Location")> _
		Public Property Top() As Integer
			Get
				Return ie.Top
			End Get
			Set(ByVal Value As Integer)
				ie.Top = Value
			End Set
		End Property

		<Category("Location")> _
		Public Property Left() As Integer
			Get
				Return ie.Left
			End Get
			Set(ByVal Value As Integer)
				ie.Left = Value
			End Set
		End Property

		<Category("Size")> _
		Public Property Height() As Integer
			Get
				Return ie.Height
			End Get
			Set(ByVal Value As Integer)
				ie.Height = Value
			End Set
		End Property

		<Category("Size")> _
		Public Property Width() As Integer
			Get
				Return ie.Width
			End Get
			Set(ByVal Value As Integer)
				ie.Width = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property Toolbar() As Boolean
			Get
				' The COM ToolBar value is an integer, so any nonzero value reads as True and only
				' zero reads as False.
				Return Not (ie.ToolBar = 0)
			End Get
			Set(ByVal Value As Boolean)
				' CInt on a Boolean gives -1 for True and 0 for False, so setting True writes -1,
				' which the getter above reads back as True.
				ie.ToolBar = CInt(Value)
			End Set
		End Property

		<Category("Behavior")> _
		Public Property FullScreen() As Boolean
			Get
				Return ie.FullScreen
			End Get
			Set(ByVal Value As Boolean)
				ie.FullScreen = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property StatusBar() As Boolean
			Get
				Return ie.StatusBar
			End Get
			Set(ByVal Value As Boolean)
				ie.StatusBar = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property MenuBar() As Boolean
			Get
				Return ie.MenuBar
			End Get
			Set(ByVal Value As Boolean)
				ie.MenuBar = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property TheaterMode() As Boolean
			Get
				Return ie.TheaterMode
			End Get
			Set(ByVal Value As Boolean)
				ie.TheaterMode = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property Resizable() As Boolean
			Get
				Return ie.Resizable
			End Get
			Set(ByVal Value As Boolean)
				ie.Resizable = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property RegisterAsBrowser() As Boolean
			Get
				Return ie.RegisterAsBrowser
			End Get
			Set(ByVal Value As Boolean)
				ie.RegisterAsBrowser = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property RegisterAsDropTarget() As Boolean
			Get
				Return ie.RegisterAsDropTarget
			End Get
			Set(ByVal Value As Boolean)
				ie.RegisterAsDropTarget = Value
			End Set
		End Property

		''' <summary>
		''' Offline and StatusText carry no Category attribute, so a property grid lists them under
		''' its default grouping rather than with the Behavior settings.
		''' </summary>
		Public Property Offline() As Boolean
			Get
				Return ie.Offline
			End Get
			Set(ByVal Value As Boolean)
				ie.Offline = Value
			End Set
		End Property

		<Category("Behavior")> _
		Public Property Silent() As Boolean
			Get
				Return ie.Silent
			End Get
			Set(ByVal Value As Boolean)
				ie.Silent = Value
			End Set
		End Property

		Public Property StatusText() As String
			Get
				Return ie.StatusText
			End Get
			Set(ByVal Value As String)
				ie.StatusText = Value
			End Set
		End Property
	End Class
End Namespace
