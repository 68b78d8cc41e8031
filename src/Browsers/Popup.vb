Namespace Browsers

    ''' <summary>
    ''' A new window that a page asked for while popups were stopped. The Popups tab lists it and
    ''' frmPopupProperties shows its public properties in a PropertyGrid.
    ''' </summary>
    Public Class Popup

        Public Enum eStates
            stopped
            opened
        End Enum

        ' Numbers the popups of this session from 1. The hidden browser's events may come on any
        ' thread, so the count is raised with Interlocked.
        Private Shared mCount As Integer

        Private mTimestamp As Date
        Private mURL As String
        Private mId As Integer
        Private mState As eStates
        Private mStateChanged As Boolean

        Public Sub New(ByVal URL As String)
            mTimestamp = Now
            mURL = URL
            mId = System.Threading.Interlocked.Increment(mCount)
            mState = eStates.stopped
        End Sub

        Public ReadOnly Property timestamp() As Date
            Get
                Return mTimestamp
            End Get
        End Property

        Public ReadOnly Property URL() As String
            Get
                Return mURL
            End Get
        End Property

        Public ReadOnly Property id() As Integer
            Get
                Return mId
            End Get
        End Property

        Public ReadOnly Property state() As eStates
            Get
                Return mState
            End Get
        End Property

        Public ReadOnly Property stateText() As String
            Get
                Return mState.ToString
            End Get
        End Property

        ''' <summary>
        ''' Set when the state changes; the main window clears it once the Popups tab shows the new
        ''' state.
        ''' </summary>
        Public Property stateChanged() As Boolean
            Get
                Return mStateChanged
            End Get
            Set(ByVal Value As Boolean)
                mStateChanged = Value
            End Set
        End Property

        ''' <summary>
        ''' Opens the address in a new browser. Opening it again opens one more browser.
        ''' </summary>
        Public Sub open()
            ShellsManager.newShell(mURL)
            mState = eStates.opened
            mStateChanged = True
        End Sub

    End Class

End Namespace
