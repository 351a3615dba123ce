Imports System.Net.WebRequestMethods
Imports System.Threading
Imports System.DateTime
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.AxHost
Imports System.Linq.Expressions
Imports System.Security
Imports Microsoft.JScript.Vsa
Imports Microsoft.JScript
Imports Microsoft.Web
Imports System.Security.Cryptography

Imports tallenix.uWindows
Imports System.Security.Cryptography.X509Certificates
Imports AxSHDocVw
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.Windows.Forms.ComboBox
Imports System.Windows.Forms
Imports System.Text.RegularExpressions.Regex
Imports System.Drawing
Imports System.Windows.Forms.ListBox
Imports tallenix.UserScriptCtr
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles
Imports System.Diagnostics
Imports System.Globalization.CultureInfo
Imports System.Runtime.InteropServices.ComTypes
Imports Microsoft.Web.WebView2.Core

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormChat
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally runs the base Form disposal even if disposing the component container
        ' throws, so the window handle and child controls, including both browser views, are still
        ' released.
        Try
            ' Managed members are touched only when disposing is True, which means an explicit
            ' Dispose call; on the finalizer path other managed objects may already be finalized.
            ' components is Nothing when the form has no container-owned components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Form.Dispose in turn disposes every control in its Controls collection, which covers
            ' the panels, buttons, custom controls and embedded browser hosts declared below.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls WithEvents lets handlers bind to them through Handles clauses. Assigning
    ''' a new instance to one of these fields moves those handlers to the new object automatically.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxAddr As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonGo As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

    Friend WithEvents PanelWeb As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents LabelMsg As System.Windows.Forms.Label
    Friend WithEvents UserScriptCtr1 As UserScriptCtr
    ''' <summary>
    ''' The SHDocVw browser is hosted as an ActiveX control through an AxHost wrapper, so its
    ''' underlying COM object exists only after the control's handle is created and its
    ''' initialization has ended.
    ''' </summary>
    Friend WithEvents webbe As AxSHDocVw.AxWebBrowser
    Friend WithEvents MyZTControl1 As MyZTControl
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly. A handler that runs long blocks the message loop and delays the next tick. The
    ''' same holds for every Timer declared in this class.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ButtonGetHtml As System.Windows.Forms.Button
    Friend WithEvents CheckBoxBGsend As System.Windows.Forms.CheckBox
    Friend WithEvents NpCcontrol1 As NPCcontrol
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_Htm_Auto As System.Windows.Forms.CheckBox
    Friend WithEvents UserAutoHtml1 As UserAutoHtml
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The WebView2 control's CoreWebView2 property stays Nothing until EnsureCoreWebView2Async
    ''' completes, so calls on it before that point fail.
    ''' </summary>
    Friend WithEvents webbe1 As Microsoft.Web.WebView2.WinForms.WebView2
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button_kj6 As System.Windows.Forms.Button
    Friend WithEvents Button_kj5 As System.Windows.Forms.Button
    Friend WithEvents Button_kj4 As System.Windows.Forms.Button
    Friend WithEvents Button_kj3 As System.Windows.Forms.Button
    Friend WithEvents Button_kj2 As System.Windows.Forms.Button
    Friend WithEvents Button_kj1 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button_huanfang As System.Windows.Forms.Button
    Friend WithEvents Button_huifang As System.Windows.Forms.Button
    Friend WithEvents Button_xiaotui As System.Windows.Forms.Button
    Friend WithEvents Button_jinru As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button_kj12 As System.Windows.Forms.Button
    Friend WithEvents Button_kj11 As System.Windows.Forms.Button
    Friend WithEvents Button_kj10 As System.Windows.Forms.Button
    Friend WithEvents Button_kj9 As System.Windows.Forms.Button
    Friend WithEvents Button_kj8 As System.Windows.Forms.Button
    Friend WithEvents Button_kj7 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents tool_butt_hide As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents DongwuControl1 As dongwuControl
    Friend WithEvents ShowMessControl1 As ShowMessControl
    Friend WithEvents Timer_kj As System.Windows.Forms.Timer
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Panel_kj3 As Panel
    Friend WithEvents Panel_kj2 As Panel
    Friend WithEvents Button_kj35 As Button
    Friend WithEvents Button_kj36 As Button
    Friend WithEvents Button_kj46 As Button
    Friend WithEvents Button_kj110 As Button
    Friend WithEvents Button_kj109 As Button
    Friend WithEvents Button_kj107 As Button
    Friend WithEvents Button_kj39 As Button
    Friend WithEvents Button_kj37 As Button
    Friend WithEvents Button_kj40 As Button
    Friend WithEvents Button_kj38 As Button
    Friend WithEvents Button_kj34 As Button
    Friend WithEvents Button_kj33 As Button
    Friend WithEvents LinkLabel13 As LinkLabel
    Friend WithEvents Button_kj101 As Button
    Friend WithEvents Button_kj100 As Button
    Friend WithEvents Button_kj99 As Button
    Friend WithEvents Button_kj98 As Button
    Friend WithEvents Button_kj97 As Button
    Friend WithEvents Button_kj96 As Button
    Friend WithEvents Button_kj111 As Button
    Friend WithEvents Button_kj106 As Button
    Friend WithEvents Button_kj105 As Button
    Friend WithEvents Button_kj104 As Button
    Friend WithEvents Button_kj103 As Button
    Friend WithEvents Button_kj102 As Button
    Friend WithEvents LinkLabel12 As LinkLabel
    Friend WithEvents Timer_kjbutt As System.Windows.Forms.Timer
    Friend WithEvents Label_systime As Label
    Friend WithEvents Timer_systime As System.Windows.Forms.Timer
    Friend WithEvents Panel9 As Panel
    Friend WithEvents TextBox_logbox As TextBox
    Friend WithEvents Button_rizhi As Button

#Region "聊天界面"

#End Region

#Region "SHOCK WAVE FLASH 系统对话框支持"

    ''' <summary>
    ''' 设置Cookie
    ''' </summary>   
    ''' <param name="lpszUrlName">URL名称</param>   
    ''' <param name="lpszCookieName">Cookie名称</param>   
    ''' <param name="lpszCookieData">Cookie数据</param>  
    Private Declare Function InternetSetCookie Lib "wininet.dll" _
               Alias "InternetSetCookieA" _
               (ByVal lpszUrlName As String, _
               ByVal lpszCookieName As String, _
               ByVal lpszCookieData As String) As Boolean
    ''' <summary>
    ''' Declare statements marshal strings as ANSI by default, which matches the "A" entry points
    ''' named in the Alias clauses of both wininet imports.
    ''' </summary>
    Private Declare Function InternetGetCookie Lib "wininet.dll" _
               Alias "InternetGetCookieA" _
               (ByVal lpszUrlName As String, _
                ByVal lpszCookieName As String, _
                ByVal lpszCookieData As String, _
                ByRef lpdwSize As Integer) As Boolean

    ''' <summary>
    ''' GetForegroundWindow returns the handle of the current foreground window. It returns
    ''' IntPtr.Zero when no window is in the foreground, for instance while activation is changing.
    ''' </summary>
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr

    Public pkcontrol As PKform

    ''' <summary>
    ''' Object-typed fields such as this one, pkcontrol, ScriptForm and debugform are Nothing until
    ''' code assigns them, so members called through them need an instance first.
    ''' </summary>
    Public Form_System_EventArgs As EventArgs

    Public JHZT As Zt_Type

    Public debugform As FormDebug

    ''' <summary>
    ''' Code running on a separate Thread must not touch the form's controls directly. It has to
    ''' marshal to the UI thread through Invoke or BeginInvoke.
    ''' </summary>
    Public TTnewThread As Thread
    Public FormICO As FormIco

#End Region

#Region "房间列表"

#End Region


#Region "分析包命令"
#End Region


#Region "快捷键功能"
#End Region


#Region "定时器[Timer1]处理事件 用于播放gif"
#End Region

#Region "其它定义"


#End Region

#Region "黄元宝"
#End Region

#Region "存贮最后发言内容"




#End Region

#Region "取用户文件夹地址"
    Public say_xxxx_data As say_xxxx_type
#End Region



#Region "禁止MIM窗体移动"

    ''' <summary>
    ''' Point is a structure that starts at (0, 0). Pict_FormLocation and Pict_mouseOffset therefore
    ''' hold copies of coordinates rather than references, and changing one never changes the other.
    ''' </summary>
    Private Pict_FormLocation As Point
    Private Pict_mouseOffset As Point

#End Region

    ''' <summary>
    ''' A CoreWebView2Frame refers to one iframe of the page loaded in a WebView2. Once its
    ''' Destroyed event fires the object can no longer be used, which its IsDestroyed method
    ''' reports.
    ''' </summary>
    Private targetFrame As CoreWebView2Frame

End Class
