Partial Class frmImportP6MapGrouping
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each constructor assigns only one of the two map fields, so which map is in use is known
    ''' only through ImportVersion.
    ''' </summary>
    Public Sub New(ByVal pP6ImportMap As cP6v2ImportMap)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        mP6v2ImportMap = pP6ImportMap
        ImportVersion = 1
    End Sub

    Public Sub New(ByVal pP6ImportMap As cP6v7ImportMap)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        mP6v7ImportMap = pP6ImportMap
        ImportVersion = 2
    End Sub

    Public Sub New(ByVal pMapFile As String, ByVal pP6ImportMap As cP6v2ImportMap)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' LoadMapFile runs before the map field and ImportVersion are assigned, so during it the
        ' map field is still unassigned and ImportVersion holds its initial 1, even in the
        ' cP6v7ImportMap overload.
        Me.LoadMapFile(pMapFile)
        mP6v2ImportMap = pP6ImportMap
        ImportVersion = 1
    End Sub

    Public Sub New(ByVal pMapFile As String, ByVal pP6ImportMap As cP6v7ImportMap)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        Me.LoadMapFile(pMapFile)
        mP6v7ImportMap = pP6ImportMap
        ImportVersion = 2
    End Sub

    ''' <summary>
    ''' FormClosing fires on every close path, including Cancel and the title-bar close, so the
    ''' layout is saved even when nothing is applied.
    ''' </summary>
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call SaveDialogSettingsToFile(Me)
    End Sub
    Private Sub frmImportP6MapGrouping_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The division is floating point and the sum is rounded to the nearest integer on
        ' assignment; a main window at Top 100 with Height 600 and a dialog of Height 200 gives
        ' 100 + 300 - 100 = 300.
        Me.Top = ofMain.Top + (ofMain.Height / 2) - (Me.Height / 2)
        Me.Left = ofMain.Left + (ofMain.Width / 2) - (Me.Width / 2)

        ' This runs after the centring, so any position it restores replaces the centred one.
        Call LoadDialogSettingsFromFile(Me, True, True, True)

        ' Defaults run only while bLoadedMapFile is still False when the form loads.
        If Not bLoadedMapFile Then
            Call LoadDefaultSettings()
        End If
    End Sub

    Private bLoadedMapFile As Boolean = False
    Private bFormLoaded As Boolean = False
    Private tMaxActivityIDChars As Integer = 10
    ''' <summary>
    ''' 1 goes with cP6v2ImportMap and 2 with cP6v7ImportMap; the constructors set it to match the
    ''' map they receive.
    ''' </summary>
    Private ImportVersion As Integer = 1
End Class
