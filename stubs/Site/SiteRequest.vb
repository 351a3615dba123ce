'' 游戏网站的替身（stand-in for the game's web site, a game's server that can't be had）：收到的一个请求
Public Class SiteRequest
    Public Method As String = ""
    Public Path As String = "" ''路径和查询串
    Public Body As String = "" ''收到的原文
    Public Cookie As String = ""
End Class
