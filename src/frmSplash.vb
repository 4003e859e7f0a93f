' Shows one of seven overlapping panels at a time: a timed splash image, a help menu, an about
' page, and help topic pages. ShowSplash, ShowHelp and ShowAbout are the public entry points, and
' each one selects its view by passing a string key to ShowSplashPanel. The topic buttons and back
' buttons switch views through the same key-based call. Only ShowSplash starts the timer, and its
' Tick handler closes the whole form.
Imports System.Windows.Forms
Public Class frmSplash

Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        End Sub

    Public Sub ShowSplash()

        ' The splash panel is made visible before the timer starts, so the image is already
        ' showing for the full interval.
        ShowSplashPanel("Splash")

        ' SPLASH_INTERVAL is in milliseconds: the splash image stays that long before the Tick
        ' handler closes the form.
        tmrSplash.Interval = SPLASH_INTERVAL
        ' Enabling the timer starts the countdown. The Tick handler turns it back off before
        ' closing.
        tmrSplash.Enabled = True

    End Sub

    Public Sub ShowHelp()

        ShowSplashPanel("SbHelp")
    End Sub
    Public Sub ShowAbout()

        ShowSplashPanel("About")
    End Sub

    Private Sub tmrSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrSplash.Tick
        ' The timer is disabled before Close so that it does not tick again while the form is
        ' shutting down.
        tmrSplash.Enabled = False

        Me.Close()

    End Sub


    ''' <summary>
    ''' Hides every panel by clearing Visible and moving it off to Left 5000, then puts the
    ''' requested panel at the top-left corner. Because everything is hidden first, at most one
    ''' panel is ever showing. A key with no matching Case, such as "Help" instead of "SbHelp",
    ''' leaves all panels hidden.
    ''' </summary>
    Private Sub ShowSplashPanel(ByVal strPanelName As String)

        Me.pnlAbout.Left = 5000
        Me.pnlAbout.Visible = False
        Me.pnlAddDelete.Left = 5000
        Me.pnlAddDelete.Visible = False
        Me.pnlCreateList.Left = 5000
        Me.pnlCreateList.Visible = False
        Me.pnlEditList.Left = 5000
        Me.pnlEditList.Visible = False
        Me.pnlSbHelp.Left = 5000
        Me.pnlSbHelp.Visible = False
        Me.pnlSplash.Left = 5000
        Me.pnlSplash.Visible = False
        Me.pnlShopping.Left = 5000
        Me.pnlShopping.Visible = False

        ' Keys do not always match panel names. For example, "GoShopping" maps to pnlShopping.
        Select Case strPanelName

            Case "About"
                Me.pnlAbout.Top = 0
                Me.pnlAbout.Left = 0
                Me.pnlAbout.Visible = True

            Case "AddDelete"
                Me.pnlAddDelete.Top = 0
                Me.pnlAddDelete.Left = 0
                Me.pnlAddDelete.Visible = True

            Case "CreateList"
                Me.pnlCreateList.Left = 0
                Me.pnlCreateList.Top = 0
                Me.pnlCreateList.Visible = True

            Case "EditList"
                Me.pnlEditList.Top = 0
                Me.pnlEditList.Left = 0
                Me.pnlEditList.Visible = True

            Case "GoShopping"
                Me.pnlShopping.Top = 0
                Me.pnlShopping.Left = 0
                Me.pnlShopping.Visible = True

            Case "SbHelp"
                Me.pnlSbHelp.Left = 0
                Me.pnlSbHelp.Top = 0
                Me.pnlSbHelp.Visible = True

            Case "Splash"
                Me.pnlSplash.Left = 0
                Me.pnlSplash.Top = 0
                Me.pnlSplash.Visible = True

        End Select
    End Sub

    ''' <summary>
    ''' Each back button on a topic page returns to the help menu panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ShowSplashPanel("SbHelp")
    End Sub

    Private Sub btnBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack1.Click
        ShowSplashPanel("SbHelp")
    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowSplashPanel("SbHelp")
    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        ShowSplashPanel("SbHelp")
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowSplashPanel("SbHelp")
    End Sub

    ''' <summary>
    ''' The topic buttons on the help menu each open their matching detail panel.
    ''' </summary>
    Private Sub btnAddDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDelete.Click
        ShowSplashPanel("AddDelete")
    End Sub

    Private Sub btnCreateList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateList.Click
        ShowSplashPanel("CreateList")
    End Sub

    Private Sub btnEditList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditList.Click
        ShowSplashPanel("EditList")
    End Sub

    Private Sub btnShopping_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShopping.Click
        ShowSplashPanel("GoShopping")
    End Sub

    Private Sub btnBack8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowSplashPanel("SbHelp")
    End Sub

    ''' <summary>
    ''' This handler, not btnBack4_Click, is the one attached to btnBack4.Click.
    ''' </summary>
    Private Sub btnBack4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ShowSplashPanel("SbHelp")
    End Sub

    Private Sub lblEditList_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEditList.ParentChanged

    End Sub
End Class
