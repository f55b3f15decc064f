Public Class FAbout

    ''' <summary>
    ''' When True, the timer closes the About box by itself after a few seconds. When False, the box
    ''' stays until OK is clicked.
    ''' </summary>
    Public Property TimerEnabled() As Boolean
        Get
            Return tmrClose.Enabled
        End Get
        Set(ByVal Value As Boolean)
            tmrClose.Enabled = Value
        End Set
    End Property

    Private Sub FAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same version as the main window's title: the executable's file version as
        ' major.minor.build.
        Dim fviVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location)
        lblVersion.Text = "Version " & fviVersion.FileMajorPart & "." & fviVersion.FileMinorPart & "." & fviVersion.FileBuildPart
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Enabled = False
        Close()
    End Sub
End Class
