<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NPCcontrol
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.liaotianF = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxWg = New System.Windows.Forms.TextBox()
        Me.liaotianF.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'liaotianF
        '
        Me.liaotianF.Controls.Add(Me.TabPage1)
        Me.liaotianF.Controls.Add(Me.TabPage2)
        Me.liaotianF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.liaotianF.Name = "liaotianF"
        Me.liaotianF.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "聊天"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TextBoxWg)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "任务"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "武功："
        '
        'TextBoxWg
        '
        Me.TextBoxWg.Location = New System.Drawing.Point(70, 10)
        Me.TextBoxWg.Name = "TextBoxWg"
        Me.TextBoxWg.Size = New System.Drawing.Size(200, 25)
        '
        'NPCcontrol
        '
        Me.Controls.Add(Me.liaotianF)
        Me.Name = "NPCcontrol"
        Me.Size = New System.Drawing.Size(620, 446)
        Me.liaotianF.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents liaotianF As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxWg As System.Windows.Forms.TextBox
End Class
