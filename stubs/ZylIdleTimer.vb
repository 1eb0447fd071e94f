' Stands in for the Zyl idle timer component (ZylIdleTimer.IdleTimer): idle time is counted from
' the last keyboard or mouse message that reaches this program's windows.
Imports System.ComponentModel

Namespace Global.ZylIdleTimer

    Public Class IdleTimer
        Inherits Component

        Private Shared ReadOnly sinceInput As Stopwatch = Stopwatch.StartNew()

        Private _systemInterval As Integer
        Private _enabled As Boolean

        Shared Sub New()
            Application.AddMessageFilter(New InputFilter())
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        ' Milliseconds without input after which the caller locks the screen.
        Public Property SystemInterval As Integer
            Get
                Return _systemInterval
            End Get
            Set(ByVal value As Integer)
                _systemInterval = value
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return _enabled
            End Get
            Set(ByVal value As Boolean)
                _enabled = value
            End Set
        End Property

        Public Sub Start()
            _enabled = True
        End Sub

        ' Milliseconds since the last keyboard or mouse input.
        Public Shared Function GetSystemIdleTime() As Long
            Return sinceInput.ElapsedMilliseconds
        End Function

        Private Class InputFilter
            Implements IMessageFilter

            Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
                Select Case m.Msg
                    Case &H100 To &H109, &H200 To &H20E, &HA0 To &HAD
                        ' WM_KEYDOWN..WM_UNICHAR, WM_MOUSEMOVE..WM_MOUSEHWHEEL, WM_NCMOUSEMOVE..WM_NCXBUTTONDBLCLK
                        sinceInput.Restart()
                End Select
                Return False
            End Function
        End Class
    End Class

End Namespace
