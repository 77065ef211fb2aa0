''' <summary>
''' Shows the link state between a part and a dongle: partConnected and partDisconnected swap both
''' icons' resource images, show or hide the second link icon and the number labels, and set the
''' flag the timer reads. After start_Timer, each tick blinks the first link icon, and the second
''' only while connected.
''' </summary>
Public Class frm_Link_Indicator

    ''' <summary>
    ''' Starts True so the timer leaves connect2_icon alone until partConnected runs.
    ''' </summary>
    Private isPartDisconnected As Boolean = True

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lbl_numDongle.Visible = False
        lbl_numDongle.Visible = False
        connect2_icon.Visible = False

    End Sub

    ''' <summary>
    ''' The numbers are shown as text, e.g. 3 becomes "3".
    ''' </summary>
    Public Sub setNumLabels(ByVal dongleNum As Long, ByVal partNum As Integer)
        lbl_numDongle.Text = dongleNum
        lbl_numPart.Text = partNum

    End Sub


    Public Sub partDisconnected()
        isPartDisconnected = True
        part_icon.BackgroundImage = My.Resources.ResourceManager.GetObject("part_icon")
        dongle_icon.BackgroundImage = My.Resources.ResourceManager.GetObject("dongle_icon")
        connect2_icon.Visible = False
        lbl_numDongle.Visible = False
        lbl_numPart.Visible = False
    End Sub
    Public Sub partConnected()
        isPartDisconnected = False
        part_icon.BackgroundImage = My.Resources.ResourceManager.GetObject("part_connected_icon")
        dongle_icon.BackgroundImage = My.Resources.ResourceManager.GetObject("dongle_connected_icon")
        connect2_icon.Visible = True
        lbl_numDongle.Visible = True
        lbl_numPart.Visible = True
    End Sub

    Private Sub tmr_frm_Link_Indicator_Tick(sender As Object, e As EventArgs) Handles tmr_frm_Link_Indicator.Tick
        connect1_icon.Visible = Not connect1_icon.Visible
        If Not isPartDisconnected Then connect2_icon.Visible = Not connect2_icon.Visible
    End Sub

    Public Sub start_Timer()
        tmr_frm_Link_Indicator.Enabled = True
    End Sub

End Class
