Imports ElnetoShared

''' <summary>
''' Raised when a trial's allowance of removals is used up.
''' </summary>
Public Class CTrialException
    Inherits Exception

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

''' <summary>
''' The activation of one product section. No activation exists, so every product runs in trial
''' mode: each section may remove TrialAllowance items, counted in the user's settings.
''' </summary>
Public Class CActivation
    Public Const TrialAllowance As Integer = 100

    Public Sub New(ByVal section As String, ByVal addInId As Integer)
    End Sub

    Public ReadOnly Property IsInTrialMode() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Function TrialCount(ByVal section As String) As Integer
        Return CInt(GetSetting(CYSUtil.YSUtil_GetAppTitle(), section, "TrialCount", "0"))
    End Function

    ''' <summary>
    ''' How many removals the trial still allows; 0 when they are used up.
    ''' </summary>
    Public Function IsTrialCountDone(ByVal name As String, ByVal section As String, ByVal addInId As Integer) As Integer
        Return Math.Max(0, TrialAllowance - TrialCount(section))
    End Function

    ''' <summary>
    ''' Counts one removal; raises CTrialException once the allowance is used up.
    ''' </summary>
    Public Sub IncrementTrialCount(ByVal name As String, ByVal section As String, ByVal addInId As Integer)
        Dim count As Integer = TrialCount(section) + 1
        SaveSetting(CYSUtil.YSUtil_GetAppTitle(), section, "TrialCount", CStr(count))
        If count >= TrialAllowance Then
            Throw New CTrialException(name & ": the trial allows " & TrialAllowance & " removals.")
        End If
    End Sub
End Class
