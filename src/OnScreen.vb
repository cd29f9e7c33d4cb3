''' <summary>
''' Shows the current inbound and outbound text from MainBandwidth, refreshed on a timer, in a small
''' form that can be dragged by its body or by either label. On Load the position comes from
''' settings.xml under My Documents, and it is written back there after each drag ends. All three
''' sets of mouse handlers share the drag flag and the grab offsets.
''' </summary>
Public Class OnScreen
    ''' <summary>
    ''' Set by any mouse-down and cleared by any mouse-up; while it is set, mouse moves reposition
    ''' the form.
    ''' </summary>
    Dim drag As Boolean
    ''' <summary>
    ''' Cursor offset from the form's corner at grab time. Example: cursor (500,300) with the form
    ''' at Left 450, Top 280 gives offsets 50 and 20; moving to (600,350) puts the form at 550, 330.
    ''' </summary>
    Dim mousex As Integer
    Dim mousey As Integer
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        Label1.Text = MainBandwidth.CurrentIN.Text
        Label2.Text = MainBandwidth.currentOUT.Text
    End Sub
    Private Sub OnScreen_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim ds As New System.Data.DataSet
        ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\Bandwidth Usage Monitor\settings.xml")
        ' Item(4) is Top and Item(3) is Left, the same columns SaveTheSettingFile writes.
        Me.Top = ds.Tables(0).Rows(0).Item(4)
        Me.Left = ds.Tables(0).Rows(0).Item(3)
    End Sub
    Private Sub OnScreen_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        drag = True
        ' Screen cursor coordinates match Left/Top, so the label handlers reuse this math
        ' unchanged.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub
    Private Sub OnScreen_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub
    Private Sub OnScreen_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        drag = False
        ' Saves even after a plain click with no movement.
        SaveTheSettingFile()
    End Sub

    ''' <summary>
    ''' Labels receive their own mouse events, so they need matching handlers for drags to start on
    ''' them.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Label1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub Label1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        drag = False
        SaveTheSettingFile()
    End Sub

    Private Sub Label2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        drag = True
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub Label2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub Label2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseUp
        drag = False
        SaveTheSettingFile()
    End Sub
    ''' <summary>
    ''' Reads the whole file and changes only the position columns, so the other settings are
    ''' written back with it.
    ''' </summary>
    Private Sub SaveTheSettingFile()
        Dim settingFile = "\Bandwidth Usage Monitor\settings.xml"
        Dim ds As New System.Data.DataSet
        ds.ReadXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + settingFile)
        ds.Tables(0).Rows(0).Item(3) = Me.Left
        ds.Tables(0).Rows(0).Item(4) = Me.Top
        ds.WriteXml(My.Computer.FileSystem.SpecialDirectories.MyDocuments + settingFile)
        ds.Dispose()
    End Sub
End Class
