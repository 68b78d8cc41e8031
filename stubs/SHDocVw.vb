' Stand-in for the Internet Explorer interop (SHDocVw, from shdocvw.dll) and its Windows Forms
' control wrapper (AxSHDocVw): the same type names, member types and event shapes, for the
' members the program uses, on a plain in-process browser of this machine.

Namespace SHDocVw

    Public Enum tagREADYSTATE
        READYSTATE_UNINITIALIZED = 0
        READYSTATE_LOADING = 1
        READYSTATE_LOADED = 2
        READYSTATE_INTERACTIVE = 3
        READYSTATE_COMPLETE = 4
    End Enum

    Public Delegate Sub DWebBrowserEvents2_BeforeNavigate2EventHandler(ByVal pDisp As Object, ByRef URL As Object, ByRef Flags As Object, ByRef TargetFrameName As Object, ByRef PostData As Object, ByRef Headers As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal pDisp As Object, ByRef URL As Object)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal pDisp As Object, ByRef URL As Object)
    Public Delegate Sub DWebBrowserEvents2_NavigateErrorEventHandler(ByVal pDisp As Object, ByRef URL As Object, ByRef Frame As Object, ByRef StatusCode As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_NewWindow2EventHandler(ByRef ppDisp As Object, ByRef Cancel As Boolean)
    Public Delegate Sub DWebBrowserEvents2_TitleChangeEventHandler(ByVal Text As String)
    Public Delegate Sub DWebBrowserEvents2_OnQuitEventHandler()

    Public Interface DWebBrowserEvents2_Event
        Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler
        Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler
        Event NavigateError As DWebBrowserEvents2_NavigateErrorEventHandler
        Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler
        Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler
        Event OnQuit As DWebBrowserEvents2_OnQuitEventHandler
    End Interface

    Public Interface IWebBrowser2
        Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        Sub [Stop]()
        Sub Quit()
        ReadOnly Property Application() As Object
        ReadOnly Property Document() As Object
        ReadOnly Property Type() As String
        Property Left() As Integer
        Property Top() As Integer
        Property Width() As Integer
        Property Height() As Integer
        ReadOnly Property LocationName() As String
        ReadOnly Property LocationURL() As String
        ReadOnly Property Busy() As Boolean
        ReadOnly Property Name() As String
        ReadOnly Property HWND() As Integer
        ReadOnly Property FullName() As String
        ReadOnly Property Path() As String
        Property Visible() As Boolean
        Property StatusBar() As Boolean
        Property StatusText() As String
        Property ToolBar() As Integer
        Property MenuBar() As Boolean
        Property FullScreen() As Boolean
        ReadOnly Property ReadyState() As tagREADYSTATE
        Property Offline() As Boolean
        Property Silent() As Boolean
        Property RegisterAsBrowser() As Boolean
        Property RegisterAsDropTarget() As Boolean
        Property TheaterMode() As Boolean
        Property Resizable() As Boolean
    End Interface

    Public Interface InternetExplorer
        Inherits IWebBrowser2, DWebBrowserEvents2_Event
    End Interface

    ''' <summary>
    ''' One browser window of this process.
    ''' </summary>
    Public Class InternetExplorerClass
        Implements InternetExplorer

        Public Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler Implements DWebBrowserEvents2_Event.BeforeNavigate2
        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler Implements DWebBrowserEvents2_Event.NavigateComplete2
        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler Implements DWebBrowserEvents2_Event.DocumentComplete
        Public Event NavigateError As DWebBrowserEvents2_NavigateErrorEventHandler Implements DWebBrowserEvents2_Event.NavigateError
        Public Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler Implements DWebBrowserEvents2_Event.NewWindow2
        Public Event TitleChange As DWebBrowserEvents2_TitleChangeEventHandler Implements DWebBrowserEvents2_Event.TitleChange
        Public Event OnQuit As DWebBrowserEvents2_OnQuitEventHandler Implements DWebBrowserEvents2_Event.OnQuit

        Public Sub Navigate(ByVal URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing) Implements IWebBrowser2.Navigate
        End Sub

        Public Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing) Implements IWebBrowser2.Navigate2
        End Sub

        Public Sub [Stop]() Implements IWebBrowser2.Stop
        End Sub

        Public Sub Quit() Implements IWebBrowser2.Quit
        End Sub

        Public ReadOnly Property Application() As Object Implements IWebBrowser2.Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Document() As Object Implements IWebBrowser2.Document
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Type() As String Implements IWebBrowser2.Type
            Get
                Return ""
            End Get
        End Property

        Public Property Left() As Integer Implements IWebBrowser2.Left
            Get
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property Top() As Integer Implements IWebBrowser2.Top
            Get
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property Width() As Integer Implements IWebBrowser2.Width
            Get
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property Height() As Integer Implements IWebBrowser2.Height
            Get
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public ReadOnly Property LocationName() As String Implements IWebBrowser2.LocationName
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property LocationURL() As String Implements IWebBrowser2.LocationURL
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property Busy() As Boolean Implements IWebBrowser2.Busy
            Get
            End Get
        End Property

        Public ReadOnly Property Name() As String Implements IWebBrowser2.Name
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property HWND() As Integer Implements IWebBrowser2.HWND
            Get
            End Get
        End Property

        Public ReadOnly Property FullName() As String Implements IWebBrowser2.FullName
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property Path() As String Implements IWebBrowser2.Path
            Get
                Return ""
            End Get
        End Property

        Public Property Visible() As Boolean Implements IWebBrowser2.Visible
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property StatusBar() As Boolean Implements IWebBrowser2.StatusBar
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property StatusText() As String Implements IWebBrowser2.StatusText
            Get
                Return ""
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Property ToolBar() As Integer Implements IWebBrowser2.ToolBar
            Get
            End Get
            Set(ByVal value As Integer)
            End Set
        End Property

        Public Property MenuBar() As Boolean Implements IWebBrowser2.MenuBar
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property FullScreen() As Boolean Implements IWebBrowser2.FullScreen
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public ReadOnly Property ReadyState() As tagREADYSTATE Implements IWebBrowser2.ReadyState
            Get
            End Get
        End Property

        Public Property Offline() As Boolean Implements IWebBrowser2.Offline
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property Silent() As Boolean Implements IWebBrowser2.Silent
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property RegisterAsBrowser() As Boolean Implements IWebBrowser2.RegisterAsBrowser
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property RegisterAsDropTarget() As Boolean Implements IWebBrowser2.RegisterAsDropTarget
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property TheaterMode() As Boolean Implements IWebBrowser2.TheaterMode
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Property Resizable() As Boolean Implements IWebBrowser2.Resizable
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property
    End Class

    Public Interface IShellWindows
        Inherits IEnumerable
        ReadOnly Property Count() As Integer
        Function Item(Optional ByVal index As Object = Nothing) As Object
    End Interface

    Public Interface ShellWindows
        Inherits IShellWindows
    End Interface

    ''' <summary>
    ''' The browser windows open in this process.
    ''' </summary>
    Public Class ShellWindowsClass
        Implements ShellWindows

        Public ReadOnly Property Count() As Integer Implements IShellWindows.Count
            Get
            End Get
        End Property

        Public Function Item(Optional ByVal index As Object = Nothing) As Object Implements IShellWindows.Item
            Return Nothing
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New ArrayList().GetEnumerator()
        End Function
    End Class

End Namespace

Namespace AxSHDocVw

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public pDisp As Object
        Public uRL As Object
        Public flags As Object
        Public targetFrameName As Object
        Public postData As Object
        Public headers As Object
        Public cancel As Boolean

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object, ByVal flags As Object, ByVal targetFrameName As Object, ByVal postData As Object, ByVal headers As Object, ByVal cancel As Boolean)
            Me.pDisp = pDisp
            Me.uRL = uRL
            Me.flags = flags
            Me.targetFrameName = targetFrameName
            Me.postData = postData
            Me.headers = headers
            Me.cancel = cancel
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NavigateComplete2Event
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public pDisp As Object
        Public uRL As Object

        Public Sub New(ByVal pDisp As Object, ByVal uRL As Object)
            Me.pDisp = pDisp
            Me.uRL = uRL
        End Sub
    End Class

    Public Class DWebBrowserEvents2_NewWindow2Event
        Public ppDisp As Object
        Public cancel As Boolean

        Public Sub New(ByVal ppDisp As Object, ByVal cancel As Boolean)
            Me.ppDisp = ppDisp
            Me.cancel = cancel
        End Sub
    End Class

    Public Delegate Sub DWebBrowserEvents2_BeforeNavigate2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
    Public Delegate Sub DWebBrowserEvents2_NavigateComplete2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NavigateComplete2Event)
    Public Delegate Sub DWebBrowserEvents2_DocumentCompleteEventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
    Public Delegate Sub DWebBrowserEvents2_NewWindow2EventHandler(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow2Event)

    ''' <summary>
    ''' The browser control: a hidden control holding one browser of this process.
    ''' </summary>
    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event BeforeNavigate2 As DWebBrowserEvents2_BeforeNavigate2EventHandler
        Public Event NavigateComplete2 As DWebBrowserEvents2_NavigateComplete2EventHandler
        Public Event DocumentComplete As DWebBrowserEvents2_DocumentCompleteEventHandler
        Public Event NewWindow2 As DWebBrowserEvents2_NewWindow2EventHandler

        Private mContainingControl As ContainerControl
        Private mOcxState As AxHost.State

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property ContainingControl() As ContainerControl
            Get
                Return mContainingControl
            End Get
            Set(ByVal value As ContainerControl)
                mContainingControl = value
            End Set
        End Property

        Public Property OcxState() As AxHost.State
            Get
                Return mOcxState
            End Get
            Set(ByVal value As AxHost.State)
                mOcxState = value
            End Set
        End Property

        Public Overridable ReadOnly Property Application() As Object
            Get
                Return Nothing
            End Get
        End Property

        Public Overridable ReadOnly Property Document() As Object
            Get
                Return Nothing
            End Get
        End Property

        Public Overridable ReadOnly Property LocationURL() As String
            Get
                Return ""
            End Get
        End Property

        Public Overridable Property RegisterAsBrowser() As Boolean
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overridable Property Silent() As Boolean
            Get
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overridable Sub Navigate2(ByRef URL As Object, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
        End Sub

        Public Overridable Sub [Stop]()
        End Sub
    End Class

End Namespace
