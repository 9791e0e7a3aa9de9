''' <summary>
''' Edits the SQL Server connection settings. OK saves them with My.Settings.Save, Cancel leaves them.
''' They take effect at the next start.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class SqlSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VisibleChanged fires on both showing and hiding; reloading only when shown means each
    ''' opening of this instance starts from the saved settings, so edits dropped by Cancel do not
    ''' reappear.
    ''' </summary>
    Private Sub OnSettingsVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            txtServer.Text = My.Settings.SQLServer
            txtDatabase.Text = My.Settings.SQLDatabase
            txtUsername.Text = My.Settings.SQLUsername
            txtPassword.Text = My.Settings.SQLPassword
        End If
    End Sub

    ''' <summary>
    ''' cmdOK is the form's AcceptButton, so pressing Enter in any text box also saves.
    ''' </summary>
    Private Sub OnOKClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        My.Settings.SQLServer = txtServer.Text
        My.Settings.SQLDatabase = txtDatabase.Text
        My.Settings.SQLUsername = txtUsername.Text
        My.Settings.SQLPassword = txtPassword.Text
        ' Save persists the values for later runs; assigning My.Settings alone lasts only until
        ' the program exits.
        My.Settings.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Being the form's CancelButton, this also runs on Escape, and nothing is written back to
    ''' My.Settings.
    ''' </summary>
    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.lblServer = New System.Windows.Forms.Label()
        Me.lblDatabase = New System.Windows.Forms.Label()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Dim labels() As System.Windows.Forms.Label = {lblServer, lblDatabase, lblUsername, lblPassword}
        Dim texts() As String = {"SQL Server", "Database", "Username", "Password"}
        Dim boxes() As System.Windows.Forms.TextBox = {txtServer, txtDatabase, txtUsername, txtPassword}
        For i As Integer = 0 To 3
            labels(i).Location = New System.Drawing.Point(12, 15 + i * 30)
            labels(i).Size = New System.Drawing.Size(80, 20)
            labels(i).Text = texts(i)
            boxes(i).Location = New System.Drawing.Point(100, 12 + i * 30)
            boxes(i).Size = New System.Drawing.Size(180, 20)
            Me.Controls.Add(labels(i))
            Me.Controls.Add(boxes(i))
        Next
        Me.txtPassword.UseSystemPasswordChar = True
        Me.cmdOK.Location = New System.Drawing.Point(124, 135)
        Me.cmdOK.Size = New System.Drawing.Size(75, 25)
        Me.cmdOK.Text = "OK"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(205, 135)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(294, 172)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SqlSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL Settings"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents lblDatabase As System.Windows.Forms.Label
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button

End Class
