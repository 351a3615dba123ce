'' 游戏网站的替身（stand-in for the game's web site, a game's server that can't be had）：一个账号的状态
Public Class SiteAccount
    Public Name As String = ""
    Public Sid As String = "" ''会话号，空表示已退出
    Public Online As Boolean = False ''在聊天室中
    Public LastId As Long = 0 ''上次轮询到的发言号
    Public Tl As Long = 1000 ''体力
    Public Nl As Long = 800 ''内力
    Public Wg As Long = 500 ''武功
    Public Yl As Long = 5000 ''银两
    Public Jb As Long = 10 ''金币
    Public Dd As Long = 100 ''道德
    Public Ml As Long = 50 ''魅力
    Public Ck As Long = 2000000 ''存款
    Public Srs As Long = 0 ''杀人
    Public Mode As String = "出关" ''练功方式
    Public Menpai As String = ""
    Public Jj As Long = 0 ''捐出的基金
    Public Xunbao As Long = 0 ''寻宝次数
    Public Saved As Long = 0 ''存点次数
    Public ReadOnly Items As New List(Of String) ''捡到的物品
    Public ReadOnly Events As New List(Of String) ''参加的随机事件
End Class
