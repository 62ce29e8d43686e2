' Stand-in for the Shockwave Flash ActiveX control (AxShockwaveFlashObjects.AxShockwaveFlash),
' whose interop assembly is generated on Windows from the installed OCX and cannot be had here.
' It plays nothing: it shows the address of the movie it was given and, once it has one, reports
' ready state 4 (complete) as the real control does when the movie has loaded.
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace AxShockwaveFlashObjects

    Public Class _IShockwaveFlashEvents_OnReadyStateChangeEvent
        Public newState As Integer

        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _IShockwaveFlashEvents_OnReadyStateChangeEventHandler(ByVal sender As Object, ByVal e As _IShockwaveFlashEvents_OnReadyStateChangeEvent)

    Public Class AxShockwaveFlash
        Inherits Label
        Implements ISupportInitialize

        Private _movie As String = ""

        Public Event OnReadyStateChange As _IShockwaveFlashEvents_OnReadyStateChangeEventHandler

        Public Sub New()
            TextAlign = Drawing.ContentAlignment.MiddleCenter
        End Sub

        ''' <summary>The state the designer saved; kept, not used.</summary>
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property OcxState As AxHost.State

        ''' <summary>The address of the movie: shown, then ready state 4 is reported from the message
        ''' loop, once the form that holds the control has loaded.</summary>
        Public Property Movie As String
            Get
                Return _movie
            End Get
            Set(ByVal value As String)
                _movie = value
                Text = value
                If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf ReportReady))
            End Set
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _movie <> "" Then BeginInvoke(New MethodInvoker(AddressOf ReportReady))
        End Sub

        Private Sub ReportReady()
            RaiseEvent OnReadyStateChange(Me, New _IShockwaveFlashEvents_OnReadyStateChangeEvent(4))
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
