''' <summary>
''' 定时事件的开关和间隔（秒）。
''' </summary>
Public Class IntervalCls
    Public Property Enabled As Boolean = False
    ''' <summary>
    ''' Seconds; UserDongwuLock's timer never fires when this is zero or less.
    ''' </summary>
    Public Property Interval As Long = 0
End Class
