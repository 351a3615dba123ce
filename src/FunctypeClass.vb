''' <summary>
''' 一条设置好的站点命令：地址、方法、数据、来源页、结束关键字。
''' </summary>
Public Class FunctypeClass
    ''' <summary>
    ''' All five fields start as empty strings rather than Nothing.
    ''' </summary>
    Public Url As String = ""
    Public Methon As String = ""
    Public data As String = ""
    Public refeter As String = ""
    Public keyword As String = ""
End Class
