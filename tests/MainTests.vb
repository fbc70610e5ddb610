Imports System.Drawing
Imports TordaLor

Public Class MainTests
    <Fact>
    Public Sub StartOpensMainInTheFreeOrThePROState()
        UI.Run(Sub()
                   ' OnCreateMainForm is not public, so reflection with NonPublic invokes it; this
                   ' checks which form the application starts with, without running its message
                   ' loop.
                   Dim app As New Global.TordaLor.My.MyApplication()
                   Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                   GetType(Global.TordaLor.My.MyApplication).GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
                   Assert.IsType(Of Main)(GetType(Global.TordaLor.My.MyApplication).GetProperty("MainForm", flags Or Reflection.BindingFlags.Public).GetValue(app))
                   ' The application also saves My.Settings when it exits, in addition to the
                   ' explicit Save calls in the code.
                   Assert.True(app.SaveMySettingsOnExit)

                   Dim free = UI.Start()
                   Assert.Equal("You are using free version", free.Label20.Text)
                   Assert.Equal("Upgrade to PRO", free.Button3.Text)
                   ' In the free state the expiry timer stays off, so no tick can run the
                   ' downgrade.
                   Assert.False(free.Timer4.Enabled)

                   Dim pro = UI.Start(Sub()
                                          UI.Settings.pro = True
                                          UI.Settings.shield = True
                                          ' Setting protime one minute ahead keeps the license
                                          ' live for the whole test, because Timer4 only
                                          ' downgrades once protime is earlier than now.
                                          UI.Settings.protime = Date.Now.AddMinutes(1).ToString()
                                      End Sub)
                   Assert.Equal("You are using PRO version", pro.Label20.Text)
                   Assert.Equal("Manage License", pro.Button3.Text)
                   Assert.True(pro.Timer4.Enabled)
                   ' With shield stored as on, the shield's timer runs from the moment the window
                   ' opens.
                   Assert.True(pro.Timer3.Enabled)

                   ' With autos on, the scan starts with the window.
                   Dim scanning = UI.Start(Sub() UI.Settings.autos = True)
                   ' Child index 0 is the front of the Controls z-order, so the scanner panel is
                   ' the one that shows.
                   Assert.Equal(0, scanning.Controls.GetChildIndex(scanning.scannertab))
                   ' The scan runs off the form's thread, so the test waits for Label4 to leave
                   ' its Scanning... text instead of checking right away.
                   Assert.True(UI.WaitFor(Function() scanning.Label4.Text <> "Scanning..."))
               End Sub)
    End Sub

    <Fact>
    Public Sub TabsBringTheirPanelToTheFront()
        UI.Run(Sub()
                   Dim main = UI.Start()
                   ' Before any click, scantab lies in front of scannertab, because a lower child
                   ' index is nearer the front.
                   Assert.True(main.Controls.GetChildIndex(main.scantab) < main.Controls.GetChildIndex(main.scannertab))
                   ' Label9 is the toolbox tab. Clicking it brings toolboxtab to the front, greys
                   ' the label, and moves the green highlight from Panel18 to Panel4.
                   UI.Raise(main.Label9, "OnClick")
                   Assert.Equal(0, main.Controls.GetChildIndex(main.toolboxtab))
                   Assert.Equal(Color.DarkGray, main.Label9.ForeColor)
                   Assert.Equal(Color.Transparent, main.Panel18.BackColor)
                   Assert.Equal(Color.FromArgb(34, 194, 84), main.Panel4.BackColor)
                   ' Label2 selects the restore tab; the highlight moves to Panel1, and the
                   ' toolbox label loses its bold.
                   UI.Raise(main.Label2, "OnClick")
                   Assert.Equal(0, main.Controls.GetChildIndex(main.restoretab))
                   Assert.Equal(Color.FromArgb(34, 194, 84), main.Panel1.BackColor)
                   Assert.False(main.Label9.Font.Bold)
                   UI.Raise(main.Label12, "OnClick")
                   Assert.Equal(0, main.Controls.GetChildIndex(main.scantab))

                   ' Hover makes a tab bold; leaving keeps the selected tab bold only.
                   UI.Raise(main.Label9, "OnMouseEnter")
                   Assert.True(main.Label9.Font.Bold)
                   ' Label9 is no longer selected, so leaving it drops the bold. Label12 is
                   ' selected, so it keeps its bold after its own enter and leave.
                   UI.Raise(main.Label9, "OnMouseLeave")
                   Assert.False(main.Label9.Font.Bold)
                   UI.Raise(main.Label12, "OnMouseEnter")
                   UI.Raise(main.Label12, "OnMouseLeave")
                   Assert.True(main.Label12.Font.Bold)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingPutsTheWindowInTheTrayAndItsMenuBringsItBack()
        UI.Run(Sub()
                   Dim main = UI.Start()
                   ' Button1 only hides the window and takes it off the taskbar. The form is not
                   ' disposed, so the tray menu can bring it back.
                   main.Button1.PerformClick()
                   Assert.False(main.IsDisposed)
                   Assert.False(main.Visible)
                   Assert.False(main.ShowInTaskbar)
                   main.OpenToolStripMenuItem.PerformClick()
                   Assert.True(main.Visible)
                   Assert.True(main.ShowInTaskbar)

                   ' Close also leaves the form undisposed, so a left double-click on the tray
                   ' icon can show it again.
                   main.Close()
                   UI.Raise(main.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                   Assert.True(main.Visible)

                   ' UI.Answer sets the reply for the next message box and returns a function that
                   ' gives that box's text. Answering No cancels the exit, so the form survives.
                   Dim reply = UI.Answer(DialogResult.No)
                   main.CloseToolStripMenuItem.PerformClick()
                   Assert.Equal("Are you Sure?", reply())
                   Assert.False(main.IsDisposed)

                   ' The tray icon goes with the window; left to its finalizer, it fails Mono's shutdown.
                   Dim iconGone = False
                   ' The flag turns true only when the NotifyIcon is disposed, which shows that
                   ' the confirmed exit removes the icon as well as hiding the window.
                   AddHandler main.NotifyIcon1.Disposed, Sub() iconGone = True
                   reply = UI.Answer(DialogResult.Yes)
                   main.CloseToolStripMenuItem.PerformClick()
                   Assert.Equal("Are you Sure?", reply())
                   Assert.True(UI.WaitFor(Function() Not main.Visible AndAlso iconGone))
               End Sub)
    End Sub

    <Fact>
    Public Sub RestorePointsReportWhatCannotRunHere()
        UI.Run(Sub()
                   Dim main = UI.Start()
                   UI.Raise(main.Label2, "OnClick")
                   ' No WMI here: creating a point reports its error and the list stays empty.
                   Dim reply = UI.Answer(DialogResult.OK)
                   ' Button7 creates a restore point. Without WMI the message box carries an
                   ' error, so the test only checks that its text is not empty.
                   main.Button7.PerformClick()
                   Assert.NotEmpty(reply())
                   Assert.Empty(main.lvSystemRestorePoints.Items)

                   reply = UI.Answer(DialogResult.OK)
                   ' With nothing selected, Button5 stops at the selection check and shows its
                   ' prompt.
                   main.Button5.PerformClick()
                   Assert.Equal("Please select a restore point!", reply())

                   ' Srclient.dll does not run here: removing a selected point reports its error.
                   main.lvSystemRestorePoints.Items.Add("5").Selected = True
                   reply = UI.Answer(DialogResult.OK)
                   main.Button5.PerformClick()
                   Assert.NotEqual("Selected Restore Point was removed!", reply())
               End Sub)
    End Sub
End Class
