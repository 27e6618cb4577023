' Lays out the Main form's header and footer controls and switches between demo and full
' presentation using a single trial flag. INIT_OBRILIN runs the layout first, then shows or hides
' the order button and sets the window title. The order button's handler opens a web page chosen
' by the same flag. All positions come from client sizes read at call time.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Module basOBRILIN

    Public APP_NAME As String = "Log CPU Usage"
    Public APP_TAG As String = "log-cpu-usage"
    Public APP_SHORT_DESC As String = "Automatically log your CPU usage to files."

    ''' <summary>
    ''' Drives the "[Demo]" title suffix, the order button's visibility and which web page opens.
    ''' </summary>
    Public IS_TRIAL_VERSION As Boolean = True

    Public Sub INIT_OBRILIN()
        On Error Resume Next
        Setup_Panel1()
        If IS_TRIAL_VERSION = True Then
            Main.ORDERBUTTON.Visible = True
            main.Text = APP_NAME & " [Demo]"
        Else
            Main.ORDERBUTTON.Visible = False
            main.Text = APP_NAME
        End If
    End Sub

    Private imgBorder As Drawing.Bitmap

    Public Sub Setup_Panel1()
        Dim MARGIN As Integer

        MARGIN = 10
        ' The panel spans the client width less a margin on each side, so a 400-wide client gives
        ' a 380-wide panel at left 10.
        Main.Panel1.Width = Main.ClientRectangle.Width - (MARGIN * 2)
        Main.Panel1.Left = MARGIN
        Main.Panel1.Top = (Main.ClientRectangle.Height - Main.Panel1.ClientRectangle.Height) - MARGIN

        Main.lblCopyright.Text = "Copyright © Contoso Labs"
        Main.lblCopyright.Left = MARGIN
        Main.lblURL.Left = (Main.Panel1.ClientRectangle.Width - Main.lblURL.ClientRectangle.Width) - MARGIN

        ' Centers the label vertically; a 30-high panel and 13-high label give 8.5, which rounds
        ' to even (8) when assigned.
        Main.lblCopyright.Top = (Main.Panel1.ClientRectangle.Height / 2) - Main.lblCopyright.ClientRectangle.Height / 2
        Main.lblURL.Top = (Main.Panel1.ClientRectangle.Height / 2) - Main.lblURL.ClientRectangle.Height / 2

        Main.lblTITLE.Top = 7
        Main.lblShortDesc.Top = Main.lblTITLE.Bottom - 2

        Main.lblTITLE.Text = APP_NAME
        Main.lblShortDesc.Text = APP_SHORT_DESC

        Main.ICO.Left = MARGIN
        Main.ICO.Top = 3
        Main.lblTITLE.Left = Main.ICO.Right + 7
        Main.lblShortDesc.Left = Main.lblTITLE.Left + 1

        ' Setup order buttons
        Main.ORDERBUTTON.Top = (Main.lblLine.ClientRectangle.Height / 2) - Main.ORDERBUTTON.ClientRectangle.Height / 2
        ' Reuses the button's top offset as its right-edge gap, so both gaps match.
        Main.ORDERBUTTON.Left = (Main.ClientRectangle.Width - Main.ORDERBUTTON.ClientRectangle.Width) - Main.ORDERBUTTON.Top
    End Sub

    Public Sub ORDER_NOW(sender As Object, e As EventArgs)
        OPEN_ORDERING_URL()
    End Sub

    Public Sub OPEN_ORDERING_URL()
        On Error Resume Next
        ' Trial builds open the ordering path, full builds the product path, each suffixed with
        ' APP_TAG.
        If IS_TRIAL_VERSION = True Then
            OPENURL("http://www.contoso-labs.example/order/" & APP_TAG)
        Else
            OPENURL("http://www.contoso-labs.example/products/" & APP_TAG)
        End If
    End Sub

End Module
