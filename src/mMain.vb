Imports System.Runtime.InteropServices

''' <summary>
''' Starts the program: registers the .wdp file type, hands the command line to a running
''' instance when there is one, otherwise opens the main window and passes the arguments to it.
''' </summary>
Public Module mMain

    Public Sub Main(ByVal args() As String)
        Tools.FileAssociation.RegisterWebDoctorFiles()

        ' A running instance gets the arguments and this start ends here.
        If SingleInstance.handOver(args) Then Return

        Dim frm As New frmShells
        Dim instance As New SingleInstance(frm)
        ' The arguments are handled once the window is up, as a later start's would be.
        AddHandler frm.Load, Sub(sender As Object, e As EventArgs) frm.BeginInvoke(New Action(Of String())(AddressOf frm.HandleCommand), New Object() {args})
        Application.Run(frm)
    End Sub

    ''' <summary>
    ''' The first instance listens to its main window's messages for WM_COPYDATA; a later start finds
    ''' that window by its caption and sends it the arguments, serialized to base64, in one message.
    ''' Both need user32: where it is missing the lookup finds nothing.
    ''' </summary>
    Public Class SingleInstance

        Public Interface ISingleInstanceForm
            Delegate Sub _WndProc(ByRef m As Message, ByRef handled As Boolean)
            Event WndProc As _WndProc
            ReadOnly Property Handle() As IntPtr
            Sub HandleCommand(ByVal strCmd As String)
            Sub HandleCommand(ByVal args As String())
        End Interface

        Private Const WM_COPYDATA As Integer = &H4A
        Private Const WINDOW_CAPTION As String = "WebDoctor.Net"

        <StructLayout(LayoutKind.Sequential)> Private Structure COPYDATASTRUCT
            Public dwData As IntPtr
            Public cbData As Integer
            Public lpData As IntPtr
        End Structure

        Private Declare Auto Function FindWindow Lib "user32" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
        Private Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByRef lParam As COPYDATASTRUCT) As IntPtr

        Private WithEvents mForm As ISingleInstanceForm

        Public Sub New(ByVal frm As ISingleInstanceForm)
            mForm = frm
        End Sub

        ''' <summary>
        ''' Returns True when a running instance took the arguments.
        ''' </summary>
        Public Shared Function handOver(ByVal args() As String) As Boolean
            Dim hWnd As IntPtr
            Try
                hWnd = FindWindow(Nothing, WINDOW_CAPTION)
            Catch ex As Exception
                ' No user32 here: this start is the only instance.
                Return False
            End Try
            If hWnd.Equals(IntPtr.Zero) Then Return False

            Dim bytes() As Byte = System.Text.Encoding.Unicode.GetBytes(SerialHelper.SerializeToBase64String(args) & vbNullChar)
            Dim cds As COPYDATASTRUCT
            cds.cbData = bytes.Length
            cds.lpData = Marshal.AllocHGlobal(bytes.Length)
            Try
                Marshal.Copy(bytes, 0, cds.lpData, bytes.Length)
                SendMessage(hWnd, WM_COPYDATA, IntPtr.Zero, cds)
            Finally
                Marshal.FreeHGlobal(cds.lpData)
            End Try
            Return True
        End Function

        Private Sub mForm_WndProc(ByRef m As Message, ByRef handled As Boolean) Handles mForm.WndProc
            If m.Msg = WM_COPYDATA Then
                Dim cds As COPYDATASTRUCT = CType(m.GetLParam(GetType(COPYDATASTRUCT)), COPYDATASTRUCT)
                mForm.HandleCommand(Marshal.PtrToStringUni(cds.lpData))
                handled = True
            End If
        End Sub

    End Class

End Module

''' <summary>
''' Turns an object into base64 text and back, so a command line fits in one window message.
''' </summary>
Public Class SerialHelper

    Public Shared Function SerializeToBase64String(ByVal obj As Object) As String
        Dim ms As New System.IO.MemoryStream
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        bf.Serialize(ms, obj)
        Return Convert.ToBase64String(ms.ToArray())
    End Function

    Public Shared Function DeserializeFromBase64String(ByVal str As String) As Object
        Dim ms As New System.IO.MemoryStream(Convert.FromBase64String(str))
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Return bf.Deserialize(ms)
    End Function

End Class

''' <summary>
''' The arguments of StartUpEventArgsHandler, which nothing raises yet.
''' </summary>
Public Class StartUpEventArgs
    Inherits EventArgs
End Class
