' Stand-in for Windows' WMI (System.Management), which Mono does not implement: only the members
' that FrmJBOX's USB device watch uses. The watcher polls the USB device list in /sys/bus/usb/devices
' every WithinInterval and reports the entries that came or went.

Namespace System.Management

    Public Class ConnectionOptions
        Public Property EnablePrivileges As Boolean
    End Class

    Public Class ManagementScope
        Public ReadOnly Property Options As New ConnectionOptions

        ''' <summary>
        ''' The path is ignored in this stub, unlike WMI, where it names the namespace that the
        ''' scope connects to.
        ''' </summary>
        Public Sub New(path As String)
        End Sub
    End Class

    Public Class WqlEventQuery
        Public Property EventClassName As String
        Public Property WithinInterval As TimeSpan
        Public Property Condition As String
    End Class

    Public Class ManagementPath
        Public ReadOnly Property ClassName As String

        Public Sub New(className As String)
            Me.ClassName = className
        End Sub
    End Class

    Public Class ManagementBaseObject
        Public ReadOnly Property ClassPath As ManagementPath

        Public Sub New(className As String)
            ClassPath = New ManagementPath(className)
        End Sub
    End Class

    Public Class EventArrivedEventArgs
        Inherits EventArgs
        Public ReadOnly Property NewEvent As ManagementBaseObject

        Public Sub New(newEvent As ManagementBaseObject)
            Me.NewEvent = newEvent
        End Sub
    End Class

    Public Delegate Sub EventArrivedEventHandler(sender As Object, e As EventArrivedEventArgs)

    Public Class ManagementEventWatcher
        Public Event EventArrived As EventArrivedEventHandler
        Private Const DevicesFolder As String = "/sys/bus/usb/devices"
        Private ReadOnly query As WqlEventQuery
        Private worker As Thread
        Private stopped As New ManualResetEvent(False)

        ''' <summary>
        ''' The scope is ignored, and only the query's WithinInterval is used. WMI filters by the
        ''' query's event class and condition; this watcher reports every change in the USB device
        ''' folder instead.
        ''' </summary>
        Public Sub New(scope As ManagementScope, query As WqlEventQuery)
            Me.query = query
        End Sub

        Public Sub Start()
            stopped.Reset()
            worker = New Thread(AddressOf Watch) With {.IsBackground = True}
            worker.Start()
        End Sub

        Public Sub [Stop]()
            stopped.Set()
        End Sub

        Private Shared Function Devices() As HashSet(Of String)
            If Not Directory.Exists(DevicesFolder) Then Return New HashSet(Of String)
            Return New HashSet(Of String)(Directory.GetFileSystemEntries(DevicesFolder))
        End Function

        Private Sub Watch()
            Dim before = Devices()
            While Not stopped.WaitOne(query.WithinInterval)
                Dim now = Devices()
                For Each device In now
                    If Not before.Contains(device) Then RaiseEvent EventArrived(Me, New EventArrivedEventArgs(New ManagementBaseObject("__InstanceCreationEvent")))
                Next
                For Each device In before
                    If Not now.Contains(device) Then RaiseEvent EventArrived(Me, New EventArrivedEventArgs(New ManagementBaseObject("__InstanceDeletionEvent")))
                Next
                before = now
            End While
        End Sub
    End Class

End Namespace
