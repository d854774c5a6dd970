Option Strict On
Option Explicit On 

Imports System.IO
Imports System.ComponentModel


Public Class Form1


    Private CurrY As Single
    Private CurrX As Single
    Private dragging As Boolean

    ''' <summary>
    ''' Station table of 501 rows: column 0 holds the name shown in ComboBox1, column 1 its stream
    ''' URL.
    ''' </summary>
    Dim radio(500, 1) As String
    ''' <summary>
    ''' Highest filled row of radio; lookups scan 0 through this index.
    ''' </summary>
    Dim stationnumber As Integer
    ''' <summary>
    ''' Set by the first Form1_Load. Under Mono, Load comes again each time ShowInTaskbar makes the
    ''' window anew; the files are read only at start.
    ''' </summary>
    Private loaded As Boolean

    Private ctxtMenu As ContextMenu
    Private WithEvents aboutMenuItem As MenuItem
    Private WithEvents exitMenuItem As MenuItem


    Public Sub New()

        MyBase.New()
        InitializeComponent()

        ' The menu is built once here and attached to the tray icon in OnResize.
        ctxtMenu = New ContextMenu()
        aboutMenuItem = New MenuItem()
        exitMenuItem = New MenuItem()
        ctxtMenu.MenuItems.AddRange(New MenuItem() {aboutMenuItem, exitMenuItem})
        aboutMenuItem.Index = 0
        aboutMenuItem.Text = "About NetRadio"
        exitMenuItem.Index = 1
        exitMenuItem.Text = "Exit"

    End Sub


    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' The tray icon shows only while minimized, so after Button3 it is the way back to the
        ' window.
        If (Me.WindowState = FormWindowState.Minimized) Then
            _trayIcon.Visible = True
        Else
            _trayIcon.Visible = False
        End If
        ' NotifyIcon text is limited to 63 characters, so a longer text is cut there.
        _trayIcon.Text = Strings.Left("Net Radio: " + ComboBox1.Text, 63)
        _trayIcon.ContextMenu = ctxtMenu
        MyBase.OnResize(e)
    End Sub

    Private Sub exitMenuItem_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles exitMenuItem.Click
        ' Restoring first lets save_state record the normal window position rather than the
        ' minimized one.
        Me.WindowState = FormWindowState.Normal
        save_state()
        End
    End Sub


    Private Sub aboutMenuItem_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles aboutMenuItem.Click
        Form2.Show()
    End Sub


    Private Sub _trayIcon_DoubleClick(ByVal Sender As Object, ByVal e As System.EventArgs) Handles _trayIcon.DoubleClick
        If (Me.WindowState = FormWindowState.Minimized) Then
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
        End If
        Me.Activate()
    End Sub


    Private Sub AxWindowsMediaPlayer1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Enter
    End Sub


    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Scans every loaded row for a name equal to the combo text; with duplicate names the last
        ' match sets the URL, and no match shows a message.
        Dim count As Integer = 0
        For index As Integer = 0 To stationnumber
            If ComboBox1.Text = radio(index, 0) Then
                AxWindowsMediaPlayer1.URL = radio(index, 1)
                count = 1
            End If
        Next
        If count = 0 Then
            MsgBox("NONE SELECTED!")
        End If

    End Sub


    Private Sub save_state()

        ' Five lines in the order Form1_Load reads them back: left, top, station name, volume,
        ' taskbar flag.
        Dim location_path As String = My.Application.Info.DirectoryPath & "\location.res"
        ' I/O and access errors are swallowed, so exiting goes on when the file cannot be written.
        Try
            Dim sw As New StreamWriter(location_path)
            sw.WriteLine(Me.Left)
            sw.WriteLine(Me.Top)
            sw.WriteLine(ComboBox1.Text)
            sw.WriteLine(AxWindowsMediaPlayer1.settings.volume)
            sw.WriteLine(Me.ShowInTaskbar)
            sw.Close()
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        save_state()
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If loaded Then Exit Sub
        loaded = True

        Dim index As Integer
        Dim stationname As String
        Dim stationurl As String

        ' These two entries remain only if stations.res cannot be opened, since the list is
        ' cleared after a successful read.
        ComboBox1.Items.Add("Virgin Classic Rock")
        ComboBox1.Items.Add("Virgin Radio")


        Dim location_path As String = My.Application.Info.DirectoryPath & "\location.res"
        Dim lastradio As String = ""
        Dim lastvolume As String = ""
        Dim lasttaskbar As String = ""
        Try
            Dim sw As New StreamReader(location_path)
            ' The read order must match save_state; a missing file leaves the designer position
            ' and the saved values empty.
            Me.Left = CInt(sw.ReadLine())
            Me.Top = CInt(sw.ReadLine())
            lastradio = sw.ReadLine()
            lastvolume = sw.ReadLine()
            lasttaskbar = sw.ReadLine()

            sw.Close()
        Catch ex As IOException

        End Try

        Dim radio_path As String = My.Application.Info.DirectoryPath & "\stations.res"

        index = 0

        Try
            Dim sw As New StreamReader(radio_path)
            ' The first two lines are skipped; after them each station is a name line followed by
            ' a URL line.
            sw.ReadLine()

            sw.ReadLine()

            ' Stops at end of file or once row 500, the upper bound of radio's first dimension, is
            ' filled.
            Do Until sw.EndOfStream Or index > UBound(radio)
                stationname = sw.ReadLine()
                stationurl = sw.ReadLine()
                radio(index, 0) = stationname
                radio(index, 1) = stationurl
                index = index + 1
            Loop

            sw.Close()

            ComboBox1.Items.Clear()
            ' The limit index - 1 is evaluated once, before the loop, and afterwards index equals
            ' the station count again. With 3 stations, rows 0 to 2 are added, index ends at 3,
            ' and stationnumber becomes 2.
            For index = 0 To index - 1
                ComboBox1.Items.Add(radio(index, 0))
            Next

            stationnumber = index - 1
        Catch ex As IOException
        End Try
        Button1.Focus()


        ' Restores the saved station by name; a name no longer in the file sets no URL.
        For index = 0 To stationnumber
            If lastradio = radio(index, 0) Then
                AxWindowsMediaPlayer1.URL = radio(index, 1)
                ComboBox1.Text = lastradio
            End If

        Next
        ' Volume is applied only when the saved text is numeric, so an empty value changes
        ' nothing.
        If IsNumeric(lastvolume) Then
            AxWindowsMediaPlayer1.settings.volume = CInt(lastvolume)
        End If

    End Sub


    Private Sub form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        ' Records the grab point in form coordinates once per drag.
        If Not dragging Then
            CurrX = e.X
            CurrY = e.Y
        End If
        dragging = True

    End Sub

    Private Sub form1_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        dragging = False
        CurrX = Left
        CurrY = Top
    End Sub

    Private Sub form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        If dragging Then
            ' Moves the window by the cursor's distance from the grab point, keeping that point
            ' under the cursor: grabbed at (10, 5), a move event at (14, 5) shifts the window 4
            ' pixels right.
            DragWindow(e.Button, e.X - CurrX, e.Y - CurrY)
        End If

    End Sub

    Private Sub button2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseDown

        ' Same drag as the form, with offsets measured inside Button2, so the button acts as a
        ' drag handle.
        If Not dragging Then
            CurrX = e.X
            CurrY = e.Y
        End If
        dragging = True

    End Sub

    Private Sub button2_Mouseup(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseUp
        dragging = False
        CurrX = Left
        CurrY = Top
    End Sub

    Private Sub button2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button2.MouseMove
        If dragging Then
            DragWindow(e.Button, e.X - CurrX, e.Y - CurrY)
        End If

    End Sub

    Private Sub DragWindow(ByVal Button As Integer, ByVal X As Single, ByVal Y As Single)

        ' Only a left-button drag moves the window.
        If Button = MouseButtons.Left Then
            Left = CInt(Left + X)
            Top = CInt(Top + Y)
        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        ' Hiding from the taskbar before minimizing leaves the tray icon as the only entry;
        ' double-clicking it undoes both.
        Me.ShowInTaskbar = False
        Me.WindowState = FormWindowState.Minimized

    End Sub

End Class
