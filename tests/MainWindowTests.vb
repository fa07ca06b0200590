Imports System.Linq

''' <summary>
''' FormMDI's Help menu and licence (job 3), its help links (job 4) and closing (job 5). No valid
''' licence code is made: every code here is refused.
''' </summary>
Public Class MainWindowTests
    ''' <summary>
    ''' Only one dialog opens, the About box, whose text carries the version line and ends with the
    ''' demo notice.
    ''' </summary>
    Public Sub AboutShowsVersionAndDemo()
        Start().AboutToolStripMenuItem.PerformClick()
        Expect("About", Captions.Single())
        Expect(True, Messages.Single().Contains("Version 1.0.0" & vbCrLf))
        Expect(True, Messages.Single().EndsWith("DEMO VERSION"))
    End Sub

    ''' <summary>
    ''' The typed code is confirmed with OK, and the XML setup file then holds it in upper case.
    ''' Stop clears the recorded messages, and keepFolder reuses the same configuration folder, so
    ''' the second start reads the saved code.
    ''' </summary>
    Public Sub RegisteredCodeIsSavedAndRefusedAtNextStart()
        Dim mdi = Start()
        Answer("abcdefghijkl1234-x")
        mdi.RegisterToolStripMenuItem1.PerformClick()
        Expect("Please restart the program.", Messages.Single())
        Dim saved As New Xml.XmlDocument
        saved.Load(setup3.Replace("\", "/"))
        Expect("ABCDEFGHIJKL1234-X", saved.SelectSingleNode("/Setup/Lic").InnerText)
        [Stop]()
        Start(keepFolder:=True)
        ' At that start the code is refused: the program goes back to demo mode, clears the
        ' licence code and shows the message under the caption Error27.
        Expect("You have entered an incorrect license code.  System reverts back to Demo mode**.", Messages.Single())
        Expect("Error27", Captions.Single())
        Expect(True, demoversion)
        Expect("", licensecode)
    End Sub

    ''' <summary>
    ''' A short code is refused with the message ending in one asterisk, while the longer code above
    ''' gets two, which tells the two refusal paths apart.
    ''' </summary>
    Public Sub ShortCodeHasItsOwnMessage()
        Dim mdi = Start()
        Answer("short")
        mdi.RegisterToolStripMenuItem1.PerformClick()
        [Stop]()
        Start(keepFolder:=True)
        Expect("You have entered an incorrect license code.  System reverts back to Demo mode*.", Messages.Single())
        Expect(True, demoversion)
    End Sub

    ''' <summary>
    ''' The guide PDF is looked up in the startup folder; when it is missing a message is shown, and
    ''' each link shows its help text as a message box.
    ''' </summary>
    Public Sub HelpAndLinksShowTheirMessages()
        Dim mdi = Start()
        mdi.HelpToolStripMenuItem2.PerformClick()
        Expect(True, Messages.Last().StartsWith("Cannot find " & Application.StartupPath & "\Mathwiz_user_guide.pdf file"))
        Raise(mdi.LinkLabelCopyPaste, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(mdi.LinkLabelCopyPaste.Links(0)))
        Expect(True, Messages.Last().Contains("CTRL+V for Paste"))
        Raise(mdi.LinkLabelKeys, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(mdi.LinkLabelKeys.Links(0)))
        Expect("You can use either the number buttons on the screen or the computer keyboard. ", Messages.Last())
    End Sub

    ''' <summary>
    ''' Closing the main window shows the demo notice first, and the closing dialog's caption is
    ''' recorded after it.
    ''' </summary>
    Public Sub ClosingShowsDemoNoticeAndClosingDialog()
        Dim mdi = Start()
        mdi.Close()
        Expect(True, Captions.Contains("Daldanor Inc"))
        Expect(True, Messages.First().StartsWith("You have been using the Daldanor Mathwiz program."))
    End Sub

    ''' <summary>
    ''' The queued action runs inside the watcher's tick on the closing dialog that closeit opens,
    ''' so it can only report the timer state through the captured locals: 5000 ms while showing,
    ''' stopped after a click, after which ButtonClose closes it.
    ''' </summary>
    Public Sub ClosingDialogTimerStopsWhenClicked()
        Dim running, afterClick As Boolean
        Answer(CType(Sub(f As Form)
                         Dim d = CType(f, FormDaldanor)
                         running = d.Timer1.Enabled AndAlso d.Timer1.Interval = 5000
                         Raise(d, "OnClick", EventArgs.Empty)
                         afterClick = d.Timer1.Enabled
                         d.ButtonClose.PerformClick()
                     End Sub, Action(Of Form)))
        Start()
        closeit()
        Expect(True, running)
        Expect(False, afterClick)
    End Sub
End Class
