' Stand-in for the outside licensing library (namespace MelvaZo): RegistryEvaluationMonitor, which
' keeps the first day of an evaluation and counts the days in use from it. The stand-in keeps the
' day in a file under the user's local application data folder instead of the registry.
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace Global.MelvaZo

    ''' <summary>
    ''' Keeps the first day of use of an evaluation, one evaluation per password. The first
    ''' monitor made with a password writes today as the first day; every later one reads it back.
    ''' The data is Invalid when it cannot be read, names a first day after today, or cannot be
    ''' written.
    ''' </summary>
    Public Class RegistryEvaluationMonitor

        ''' <summary>
        ''' Environment variable that, when set, names the folder the evaluation data is kept in
        ''' (in place of LocalApplicationData\MelvaZo\Evaluation). It only moves the data: a folder
        ''' without data starts the evaluation at day 1, as a first start does.
        ''' </summary>
        Private Const FolderVariable As String = "MELVAZO_EVALUATION_FOLDER"

        Private Const DayFormat As String = "yyyy-MM-dd"

        Private mFirstDay As Date
        Private mInvalid As Boolean

        Public Sub New(ByVal pPassword As String)
            Dim lFile As String = DataFile(pPassword)
            If File.Exists(lFile) Then
                Dim lText As String
                Try
                    lText = File.ReadAllText(lFile).Trim()
                Catch ex As IOException
                    lText = ""
                Catch ex As UnauthorizedAccessException
                    lText = ""
                End Try
                mInvalid = Not Date.TryParseExact(lText, DayFormat, CultureInfo.InvariantCulture,
                                                  DateTimeStyles.None, mFirstDay) _
                           OrElse mFirstDay > Date.Today
            Else
                mFirstDay = Date.Today
                Try
                    Directory.CreateDirectory(Path.GetDirectoryName(lFile))
                    File.WriteAllText(lFile, mFirstDay.ToString(DayFormat, CultureInfo.InvariantCulture))
                Catch ex As IOException
                    ' An evaluation that cannot be kept would start afresh on every run.
                    mInvalid = True
                Catch ex As UnauthorizedAccessException
                    mInvalid = True
                End Try
            End If
        End Sub

        ''' <summary>
        ''' True when the kept evaluation data has been tampered with or cannot be kept.
        ''' </summary>
        Public ReadOnly Property Invalid() As Boolean
            Get
                Return mInvalid
            End Get
        End Property

        ''' <summary>
        ''' The day of the evaluation today is: 1 on the first day of use, 31 thirty days later.
        ''' 0 when the data is Invalid.
        ''' </summary>
        Public ReadOnly Property DaysInUse() As Integer
            Get
                If mInvalid Then Return 0
                Return (Date.Today - mFirstDay).Days + 1
            End Get
        End Property

        ''' <summary>
        ''' The file that keeps the evaluation of pPassword: its name is derived from the password,
        ''' so each password has its own evaluation.
        ''' </summary>
        Private Shared Function DataFile(ByVal pPassword As String) As String
            Dim lFolder As String = Environment.GetEnvironmentVariable(FolderVariable)
            If String.IsNullOrEmpty(lFolder) Then
                lFolder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
                                       "MelvaZo", "Evaluation")
            End If
            Dim lHash() As Byte
            Using lSha As SHA256 = SHA256.Create()
                lHash = lSha.ComputeHash(Encoding.UTF8.GetBytes(If(pPassword, "")))
            End Using
            Dim lName As New StringBuilder("Evaluation-")
            For lIndex As Integer = 0 To 7
                lName.Append(lHash(lIndex).ToString("x2"))
            Next
            Return Path.Combine(lFolder, lName.ToString() & ".dat")
        End Function

    End Class

End Namespace
