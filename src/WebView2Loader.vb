Imports Microsoft.Web.WebView2.Core
Imports Microsoft.Web.WebView2.WinForms
Imports System.IO
Imports System.Threading.Tasks
Partial Module WebView2Loader

    ' 公共入口：确保环境已就绪并返回环境单例
    Public Async Function GetReadyEnvironment() As Task(Of CoreWebView2Environment)
        ' 如果还没建环境，就去创建
        '  Task 单例对象只 "等一次"  在第一次调用 GetReadyEnvironment 时创建 Task；
        '     后续调用时只 await 已有 Task，不会二次创建。	
        If _initEnvTask Is Nothing Then _initEnvTask = CreateWebEnv()
        ' 只等一次，结束后赋值到 _coreEnv
        If _coreEnv Is Nothing Then _coreEnv = Await _initEnvTask
        Return _coreEnv
    End Function

    Private Async Function CreateWebEnv() As Task(Of CoreWebView2Environment)
        ' The cache folder is made before CreateAsync uses it as the user data folder. If it
        ' already exists, nothing changes.
        Directory.CreateDirectory(CachePath & "\" & pJH_name)
        ' 关闭硬件加速（兼容老显卡）目的是 崩溃、闪退，99% 都是显卡/GPU 进程问题，直接秒解
        ' 禁止后台/预取/遥测，体积和内存降下来
        ' 创建 WebView2 的时候（CoreWebView2Environment.CreateAsync），
        ' 加入这些参数才有效，这 才是真正生效的禁用后台代码
        Dim _webenvopt = New CoreWebView2EnvironmentOptions(Nothing, Nothing, Nothing, False, Nothing)
        ' 🔥 Windows 11 特化、杜绝闪退、降低内存、关闭后台联网、禁用遥测
        _webenvopt.AdditionalBrowserArguments = String.Join(" ", {
    "--disable-gpu",
    "--no-update",
    "--disable-background-networking",
    "--disable-background-timer-throttling",
    "--disable-extensions",
    "--disable-pdf-extensions",
    "--disable-features=msWebView2EnableCrashReporting,MetricsReporting,TrackingProtection"})
        _webenvopt.AllowSingleSignOnUsingOSPrimaryAccount = True
        ' 优先用 App 目录下已存在的固定版 Runtime，不依赖系统
        Dim webenv As CoreWebView2Environment = Nothing
        ' True when the bundled runtime folder is missing or creating from it fails. Either way
        ' the system runtime is tried next.
        Dim useDefaultRuntime = False
        Try
            If Directory.Exists(RuntimePath) Then
                webenv = Await CoreWebView2Environment.CreateAsync(
                                    RuntimePath,
                                    CachePath & "\" & pJH_name,
                                    _webenvopt)
            Else
                useDefaultRuntime = True
            End If
        Catch ex As Exception
            ' Any failure from the bundled runtime is swallowed here and its details are dropped.
            ' The fallback below uses the same cache folder and options.
            useDefaultRuntime = True
        End Try
        ' 没有内置/便携版 或 加载失败，回退系统 Runtime
        If useDefaultRuntime Then
            ' Nothing as the runtime folder selects the installed runtime. Exceptions here are not
            ' caught, so they reach whoever awaits GetReadyEnvironment.
            webenv = Await CoreWebView2Environment.CreateAsync(
                                Nothing,
                                CachePath & "\" & pJH_name,
                                _webenvopt)
        End If
        Return webenv
    End Function

    '  可选：给每个 TabRow 用的辅助函数
    <Runtime.CompilerServices.Extension()>
    Public Async Function BuildSingleton(wv As WebView2) As Task
        ' Every view gets the same environment, so all of them share one cache folder and one set
        ' of browser flags.
        Dim env = Await GetReadyEnvironment()
        ' CoreWebView2 exists only after this await completes, so the Settings block below must
        ' stay after it.
        Await wv.EnsureCoreWebView2Async(env)
        ' 关闭不需要的 WebView2 功能
        With wv.CoreWebView2.Settings
            .AreDevToolsEnabled = False
            .IsPasswordAutosaveEnabled = False
            .IsGeneralAutofillEnabled = False
            .IsStatusBarEnabled = False
        End With
    End Function
End Module
