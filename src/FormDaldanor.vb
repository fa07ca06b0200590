''' <summary>
''' Shows an always-on-top promotional panel whose rich text box is filled from RTF markup built in
''' code, with buttons to close it or open the vendor's web page. Each Timer1 tick closes the form,
''' and a click on the form or a mouse press in the text box stops the timer so the panel stays
''' open. Closing, by any route, sometimes opens the web page too.
''' </summary>
Public Class FormDaldanor
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FormDaldanor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Ticks are reduced modulo Integer.MaxValue so the seed fits the Integer parameter of
        ' Random.
        Dim generator As New System.Random(CType(Date.Now.Ticks Mod Integer.MaxValue, Integer))
        ' Next(0, 20) yields 0 to 19, so matching 10 gives about a one-in-twenty chance per close.
        Dim ran As Integer = generator.Next(0, 20)

        If ran = 10 Then
            Try
                Dim P As System.Diagnostics.Process = New Process
                ' A web address as FileName is handed to the shell, which opens it in the default
                ' browser; any failure here is ignored.
                P.StartInfo.FileName = "http://www.daldanor.example"
                P.Start()
                P.Close()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub FormDaldanor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TopMost = True

        Dim S As String
        ' The color table defines \cf1 as blue (0,0,192), \cf2 as black and \cf3 as red (192,0,0).
        S = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fswiss\fcharset0 Arial;}}" & _
        "{\colortbl ;\red0\green0\blue192;\red0\green0\blue0;\red192\green0\blue0; }\viewkind4\uc1\pard\f0\fs20\pard "
        S = S + "\fs30 \cf1 \par Daldanor Inc \cf2 \fs20 \par \par "
        S = S + "\li1 Daldanor offers many other software titles:  \par \par"
        S = S + "\li864 • Document Archival  \par "
        S = S + "\li864 • Scanning software  \par "
        S = S + "\li864 • Image Viewers  \par "
        S = S + "\li864 • Graphics conversion and markup tools  \par "
        S = S + "\li864 • TIFF and PDF printer drivers  \par "
        S = S + "\li864 • PDF Markup, PDF-to-TIFF, TIFF-to-PDF \par "
        S = S + "\li864 • Screen capture, XPS tools \par "
        S = S + "\li864 • CD/DVD printing and duplication services.  \par \par "
        S = S + "\li1 \cf1 \b Please check us out.  Some programs are free. \b0 \cf2 \par \par"
        ' This brace closes the group opened by {\rtf1 in the header.
        S = S + "}"
        RichTextBox1.Rtf = S

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Me.Close()
    End Sub

    Private Sub FormDaldanor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Timer1.Stop()
    End Sub

    Private Sub RichTextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseDown
        Timer1.Stop()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            Dim P As System.Diagnostics.Process = New Process
            P.StartInfo.FileName = "http://www.daldanor.example"
            P.Start()
            P.Close()
        Catch ex As Exception
            ' Unlike the close path, a failure to open the page is reported to the user.
            MessageBox.Show(ex.Message, "Daldanor Inc", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
    End Sub
End Class
