' Tracks a trial period in the local machine registry and reports its state as text, with "over"
' meaning the check failed. On first run Regedit creates a subkey and WriteValue stores encoded
' start and end dates plus an encoded last-use timestamp. Later runs go through GetValueFromReg,
' which decodes the dates with funcDecrpt_Date, counts elapsed days with DiffDate and gets the
' remaining days from DisplayApplicationStatus. It then compares the stored dates with today to
' catch a clock that has been set back. SaveLastAceessDateTime refreshes the timestamp that
' GetLastAccessDateTime later checks.
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Public Class RegistryTrial

    ''' <summary>
    ''' Halves of the decoded System_In value: First is the start date and Last the end date, both
    ''' in dd/MM/yyyy form.
    ''' </summary>
    Private Last As String
    Private First As String
    ''' <summary>
    ''' RemainsDays gets DisplayApplicationStatus's message, while RemainsDays1 gets the bare day
    ''' count, which is only set when days remain.
    ''' </summary>
    Private RemainsDays As String
    Private RemainsDays1 As String
    ''' <summary>
    ''' Day, month and year of the start date, kept as text and fed to DiffDate.
    ''' </summary>
    Private strOldDay As String
    Private strOldMonth As String
    Private strOldYear As String
    Private mintSystem_UsedTrialDays As Integer
    Public StartDate As String
    Public LastDate As String
    'Registration Vars
    Public FinalDate As String
    Public FinalDateTime As String

    ''' <summary>
    ''' Returns GetValueFromReg's result when Software\AppSecurity exists, and "" on any exception.
    ''' When the key is missing it creates Software\Appdb and seeds it through WriteValue, returning
    ''' "setting fail." if that write fails.
    ''' </summary>
    Public Function Regedit(ByVal TrialPeriod As Integer) As String

        Try
            Dim strWriteDate As String
            strWriteDate = "0"
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regkey = Registry.LocalMachine.OpenSubKey("Software\AppSecurity", True)

            If regkey Is Nothing Then
                'create a new key
                regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                regkey.CreateSubKey("Appdb")
                regkey.Close()

                'write value 
                If WriteValue(TrialPeriod) = False Then
                    Return "setting fail."
                End If
            Else
                strWriteDate = GetValueFromReg(TrialPeriod)
                Return strWriteDate
            End If


        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Returns "over" for an empty, malformed or expired System_In value, or when today falls
    ''' outside the stored dates.
    ''' </summary>
    Public Function GetValueFromReg(ByVal mintTrialPeriod As Integer) As String
        Dim arrSplit() As String
        Dim strSystem_UsedTrialDays As String
        Dim regkey As Microsoft.Win32.RegistryKey
        Dim strEncryptedSystem_Date As String
        strSystem_UsedTrialDays = ""
        regkey = Registry.LocalMachine.OpenSubKey("Software\AppSecurity", True)
        strEncryptedSystem_Date = regkey.GetValue("System_In")
        If strEncryptedSystem_Date = "" Then Return "over"

        Dim strSystemDate As String
        strSystemDate = funcDecrpt_Date(strEncryptedSystem_Date)

        ' A decoded pair in dd/MM/yyyy;dd/MM/yyyy form is 10+1+10 = 21 characters, so any other
        ' length counts as over.
        If Not strSystemDate.Length = "21" Then
            Return "over"
        End If

        ' Substring(11) skips the start date and the ';' to take the end date.
        Last = strSystemDate.Substring(11)
        strOldDay = strSystemDate.Substring(0, 2)
        strOldMonth = strSystemDate.Substring(3, 2)
        strOldYear = strSystemDate.Substring(6, 4)
        First = strSystemDate.Substring(0, 10)

        RemainsDays = DisplayApplicationStatus(CInt(DiffDate(strOldDay, strOldMonth, strOldYear)), mintTrialPeriod)
        mintSystem_UsedTrialDays = DiffDate(strOldDay, strOldMonth, strOldYear)

        Dim CurrentDate As String
        CurrentDate = Format(Today, "dd/MM/yyyy")

        ' With a 30-day trial and 10 days used, RemainsDays1 is 20; a count that reaches 0 ends
        ' the trial.
        If CDbl(RemainsDays1) = 0 Then
            Return "over"
        End If

        Dim strLastMonth As String
        Dim strCurrentMonth As String
        strLastMonth = Last.Substring(3, 2)
        strCurrentMonth = CurrentDate.Substring(3, 2)
        '******************checking trick *******************
        If strLastMonth > strCurrentMonth Then
            If Last = CurrentDate Or First > CurrentDate Then
                Return "over"
            Else
                strSystem_UsedTrialDays = GetLastAccessDateTime()
            End If
        Else
            ' Whole dd/MM/yyyy strings compare as text with the day digits first, so an end date
            ' that equals or sorts before today ends the trial.
            If Last = CurrentDate Or Last < CurrentDate Or First > CurrentDate Then
                Return "over"
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Shifts each character down: '1' (code 49) drops by 5 to ',' (44), and any other character
    ''' drops by 10, so '0' becomes '&amp;' and the ';' separator becomes '1'.
    ''' </summary>
    Public Function funcEncrpt_Date(ByVal mDate As String) As String
        Dim mFlg As Integer = 0
        Dim mStr As String = ""
        Try
            For mFlg = 1 To Len(mDate)
                If Mid(Trim$(mDate), mFlg, 1) = "1" Then
                    mStr = mStr & ChrW(Asc(Mid(Trim$(mDate), mFlg, 1)) - 5)
                Else
                    mStr = mStr & ChrW(Asc(Mid(Trim$(mDate), mFlg, 1)) - 10)
                End If
            Next
            If InStr(mStr, "'") Then
                mStr = mStr & "'"
            End If
        Catch ex As Exception
        End Try
        Return mStr
    End Function
    ''' <summary>
    ''' Reverses funcEncrpt_Date: ',' gains 5 and becomes '1', any other character gains 10, so a
    ''' stored '1' comes back as ';'.
    ''' </summary>
    Public Function funcDecrpt_Date(ByVal mDate As String) As String
        Dim mFlg As Integer = 0
        Dim mStr As String = ""
        Try
            For mFlg = 1 To Len(mDate)
                If Mid(Trim$(mDate), mFlg, 1) = "," Then
                    mStr = mStr & ChrW(Asc(Mid(Trim$(mDate), mFlg, 1)) + 5)
                Else
                    mStr = mStr & ChrW(Asc(Mid(Trim$(mDate), mFlg, 1)) + 10)
                End If
            Next
        Catch ex As Exception
        End Try
        Return mStr
    End Function
    ''' <summary>
    ''' Writes today and today plus TrialPeriod days into Software\Appdb, each encoded and joined by
    ''' ';', plus an encoded last-use timestamp and an AppName entry. Any exception, such as a
    ''' missing key or no write access to the machine hive, returns False.
    ''' </summary>
    Public Function WriteValue(ByVal TrialPeriod As Integer) As Boolean

        Try
            Dim regkey As Microsoft.Win32.RegistryKey
            Dim strSystemDate As String
            regkey = Registry.LocalMachine.OpenSubKey("Software\Appdb", True)
            StartDate = Format(Today, "dd/MM/yyyy")
            LastDate = Format(Today.AddDays(TrialPeriod), "dd/MM/yyyy")
            FinalDate = funcEncrpt_Date(StartDate) & ";" & funcEncrpt_Date(LastDate)
            regkey.SetValue("System_In", FinalDate)
            ' A 12-hour time with AM/PM gives dd/MM/yyyy;hh:mm:ss tt, which is 22 characters, the
            ' length GetLastAccessDateTime requires.
            strSystemDate = Format(Today, "dd/MM/yyyy") & ";" & Format(TimeOfDay, "hh:mm:ss tt")
            regkey.SetValue("System_Used", funcEncrpt_Date(strSystemDate))
            regkey.SetValue("AppName", "Appdb")
            regkey.Close()
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns "over" when the current timestamp sorts before the stored last-use timestamp as
    ''' text, and "" on any exception.
    ''' </summary>
    Public Function GetLastAccessDateTime() As String
        Try
            Dim mstrSystem_Used As String
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regkey = Registry.LocalMachine.OpenSubKey("Software\Appdb", True)
            mstrSystem_Used = regkey.GetValue("System_Used")

            ' Encoding shifts characters one for one, so the stored value keeps the 22-character
            ' length of the plain timestamp.
            If mstrSystem_Used = "" Or Not mstrSystem_Used.Length = "22" Then Return "over"
            Dim CurrentDate As String
            CurrentDate = Format(Today, "dd/MM/yyyy") & ";" & Format(TimeOfDay, "hh:mm:ss tt")
            If CurrentDate < funcDecrpt_Date(mstrSystem_Used) Then Return "over"
            regkey.Close()
        Catch ex As Exception
            Return ""
        End Try
    End Function


    ''' <summary>
    ''' Overwrites System_Used with the encoded current timestamp, so later GetLastAccessDateTime
    ''' checks compare against this moment; failures are ignored.
    ''' </summary>
    Public Sub SaveLastAceessDateTime()
        Try
            Dim strSystemDate As String
            Dim regkey As Microsoft.Win32.RegistryKey
            regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            regkey = Registry.LocalMachine.OpenSubKey("Software\Appdb", True)
            strSystemDate = Format(Today, "dd/MM/yyyy") & ";" & Format(TimeOfDay, "hh:mm:ss tt")
            FinalDateTime = funcEncrpt_Date(strSystemDate)
            regkey.SetValue("System_Used", FinalDateTime)
            regkey.Close()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' A negative total, or used days reaching the total, returns "over" and leaves RemainsDays1
    ''' unchanged. With 30 total and 12 used, it stores 18 and returns "You have 18 days remaining".
    ''' </summary>
    Public Function DisplayApplicationStatus(ByVal pDaysSystem_Used As Integer, ByVal pTotalDays As Integer) As String

        If pTotalDays < 0 Then
            Return "over"
        End If

        If pDaysSystem_Used >= pTotalDays Then
            Return "over"
        End If

        RemainsDays1 = pTotalDays - pDaysSystem_Used

        Return "You have " & (pTotalDays - pDaysSystem_Used).ToString & " days remaining"

    End Function

    ''' <summary>
    ''' Builds a Date from the text parts and counts whole days from it to now, so a start 10 days
    ''' ago gives 10. Parts that throw, such as non-numeric text, give 0.
    ''' </summary>
    Public Function DiffDate(ByVal OrigDay As String, ByVal OrigMonth As String, ByVal OrigYear As String) As Integer
        Try
            Dim myDate As New Date(Convert.ToInt32(OrigYear), Convert.ToInt32(OrigMonth), Convert.ToInt32(OrigDay))
            Return Convert.ToInt32(DateDiff(DateInterval.Day, myDate, Date.Now))

        Catch ex As Exception
            Return 0
        End Try
    End Function

End Class
