' Stand-in for the WebView2 runtime (a renderer): WebView2 runs only on Windows, so builds elsewhere use this file.
' WebView2 运行库替身（只实现程序调用到的成员）。
Imports System.ComponentModel
Imports Microsoft.Web.WebView2.Core

Namespace Microsoft.Web.WebView2.WinForms
    ''' <summary>
    ''' The browser control. It paints no page: it shows the current URL and the page's text with
    ''' the tags taken out. CoreWebView2 is Nothing until EnsureCoreWebView2Async.
    ''' </summary>
    Public Class WebView2
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Unlike the real control, which paints the page, this stub never renders one. ZoomFactor
        ''' here only scales the font used to draw the address and page text in OnPaint.
        ''' </summary>
        Private _core As Global.Microsoft.Web.WebView2.Core.CoreWebView2
        Private _source As Uri
        Private _zoomFactor As Double = 1.0R
        Private _defaultBackgroundColor As Color = Color.White

        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            AllowExternalDrop = True
        End Sub

        Public Property AllowExternalDrop As Boolean

        Public Property CreationProperties As CoreWebView2CreationProperties

        Public Property DefaultBackgroundColor As Color
            Get
                Return _defaultBackgroundColor
            End Get
            Set(value As Color)
                _defaultBackgroundColor = value
                Invalidate()
            End Set
        End Property

        Public Property ZoomFactor As Double
            Get
                Return _zoomFactor
            End Get
            Set(value As Double)
                _zoomFactor = value
                Invalidate()
            End Set
        End Property

        Public ReadOnly Property CoreWebView2 As Global.Microsoft.Web.WebView2.Core.CoreWebView2
            Get
                Return _core
            End Get
        End Property

        ''' <summary>The core's URL once it exists. Set before that, it is loaded when the core is made.</summary>
        Public Property Source As Uri
            Get
                If _core IsNot Nothing Then Return New Uri(_core.Source)
                Return _source
            End Get
            Set(value As Uri)
                If value Is Nothing Then Throw New ArgumentNullException("value")
                If _core Is Nothing Then
                    ' Setting Source before the core exists only stores it here. The real control
                    ' starts initializing its core when Source is set.
                    _source = value
                Else
                    _core.Navigate(value.AbsoluteUri)
                End If
            End Set
        End Property

        ''' <summary>Makes the core on the given environment (a new one when Nothing); later calls do nothing.</summary>
        Public Function EnsureCoreWebView2Async(Optional environment As CoreWebView2Environment = Nothing) As Task
            If _core Is Nothing Then
                ' Unlike the real control, which initializes asynchronously, this stub blocks on
                ' creating the environment and returns an already completed task.
                If environment Is Nothing Then environment = CoreWebView2Environment.CreateAsync().Result
                _core = New Global.Microsoft.Web.WebView2.Core.CoreWebView2(environment)
                AddHandler _core.NavigationCompleted, AddressOf Core_NavigationCompleted
                If _source IsNot Nothing Then _core.Navigate(_source.AbsoluteUri)
            End If
            Return Task.CompletedTask
        End Function

        Private Sub Core_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs)
            If Not InvokeRequired Then
                Invalidate()
            ElseIf IsHandleCreated Then
                BeginInvoke(New MethodInvoker(AddressOf Invalidate))
            End If
            RaiseEvent NavigationCompleted(Me, e)
        End Sub

        ' 画出地址和页面文字（替身不渲染网页）
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(_defaultBackgroundColor)
            Dim text As String = If(Source Is Nothing, "", Source.ToString)
            If _core IsNot Nothing AndAlso _core.PageText <> "" Then text &= vbCrLf & vbCrLf & Replace(_core.PageText, vbLf, vbCrLf)
            Using f As New Font(Font.FontFamily, CSng(Font.Size * Math.Max(_zoomFactor, 0.25)))
                TextRenderer.DrawText(e.Graphics, text, f, ClientRectangle, ForeColor, _defaultBackgroundColor, TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
            End Using
            MyBase.OnPaint(e)
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
