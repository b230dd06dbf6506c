Option Explicit On
Option Strict On
Imports System.Reflection
Imports System.ComponentModel
Imports System.IO
Imports System.Net

''' <summary>
''' Runs an update check on a background worker. It raises UpdateVersionChanged on completion only
''' when an updater process was started. UpdateCompleted is raised inside Update, so it fires on the
''' worker thread, not from the completion handler.
''' </summary>
Public Class AutoUpdate

    ''' <summary>
    ''' One worker serves every check, so calling CheckUpdate again while a check is still running
    ''' makes RunWorkerAsync throw InvalidOperationException.
    ''' </summary>
    Private _bw As New BackgroundWorker
    ''' <summary>
    ''' Written by bw_DoWork and read by bw_RunWorkerCompleted, which runs only after DoWork has
    ''' returned, so the value is already set when it is read.
    ''' </summary>
    Private _needsUpdate As Boolean = False

    Public Event UpdateVersionChanged()
    Public Event UpdateCompleted()

    Public Sub New()
        ' The handlers are attached once here, and each CheckUpdate call reuses them.
        AddHandler _bw.DoWork, AddressOf bw_DoWork
        AddHandler _bw.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
    End Sub

    ''' <summary>
    ''' Returns at once, and the real work happens in bw_DoWork.
    ''' </summary>
    Public Sub CheckUpdate(ByRef CommandLine As String, _
    ByVal RemotePath As String)

        Dim strArguments As String()

        ' RunWorkerAsync takes a single object, so both values travel in a two-element array;
        ' bw_DoWork reads index 0 as the command line and index 1 as the remote path, so this
        ' order must match.
        ReDim strArguments(1)
        strArguments(0) = CommandLine
        strArguments(1) = RemotePath

        _bw.RunWorkerAsync(strArguments)

    End Sub

    Private Sub bw_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim strParameters() As String

        strParameters = CType(e.Argument, String())
        ' Update returns True only when it launched the updater, and that flag decides whether the
        ' completion handler raises UpdateVersionChanged.
        _needsUpdate = Update(strParameters(0), strParameters(1))

    End Sub

    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)

        If _needsUpdate Then RaiseEvent UpdateVersionChanged()

    End Sub

    ''' <summary>
    ''' Has two modes. If the process command line contains the key, this run was started after an
    ''' update, so it removes the downloaded updater, raises UpdateCompleted and returns False.
    ''' Otherwise it asks the server for a version, and if that version is newer it downloads and
    ''' starts the updater and returns True.
    ''' </summary>
    Private Function Update(ByRef CommandLine As String, _
    ByVal RemotePath As String) As Boolean

        'update security key
        Const updateKey As String = "UPDATE_KEY_PLACEHOLDER"

        ' The entry assembly name is used both as the vb query value and as a folder under
        ' RemotePath. RemotePath must therefore end with a slash: "R/" with name "Tasks" gives
        ' "R/update.php?key=...&vb=Tasks" and files folder "R/Tasks/".
        Dim projName As String = Assembly.GetEntryAssembly().GetName().Name
        Dim RequestLine As String = "update.php?key=" & updateKey & "&vb=" & projName
        Dim UrlPathFiles As String = RemotePath & projName & "/"

        'remove updateKey from CommandLine
        'if it gets passed to the new application during an update
        CommandLine = Replace(Command(), updateKey, "")

        ' InStr returns a 1-based position, or 0 when the key is absent.
        If InStr(Command, updateKey) > 0 Then

            'remove autoupdate.exe after update
            Try
                ' If Delete throws, the empty Catch swallows it and UpdateCompleted is not raised,
                ' because the event follows the delete inside the Try.
                System.IO.File.Delete(Application.StartupPath & "\autoupdate.exe")
                RaiseEvent UpdateCompleted()
            Catch ex As Exception
            End Try
            Return False

        End If

        'check for update
        Dim updateStarted As Boolean = False
        ' Any failure here, such as a network error, an HTTP error status or an unparsable
        ' version, lands in the Catch and makes the result False.
        Try
            Dim req As HttpWebRequest = _
            CType(System.Net.WebRequest.Create(RemotePath & RequestLine), HttpWebRequest)
            Dim res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
            Dim resStream As Stream = res.GetResponseStream()
            Dim sr As StreamReader = New StreamReader(resStream, System.Text.Encoding.GetEncoding("utf-8"))
            Dim response As String = sr.ReadToEnd()
            sr.Close()
            res.Close()

            If response <> "" Then
                Dim data() As String
                ' The expected reply is "version|value". Index 1 is touched only when the version
                ' is newer, so a reply without "|" fails only in that case, and that failure is
                ' caught.
                data = Split(response, "|")
                Dim appVersion As Version = My.Application.Info.Version
                ' Version needs two to four numeric parts, so "1.5" parses but "1" throws and the
                ' throw is caught.
                Dim newVersion As New Version(data(0))

                If newVersion > appVersion Then
                    ' Builds a pipe-separated argument: this executable's path, the files folder
                    ' URL, the server's second value, the key and the original arguments. If the
                    ' key reaches the relaunched application, that run takes the cleanup branch
                    ' above.
                    Dim autoupdateCommand As String = Application.ExecutablePath & "|" & UrlPathFiles & "|" & data(1) & "|" & updateKey & "|" & Command()
                    'download autoupdate.exe and execute
                    Dim webClient As New WebClient
                    ' The updater comes from the root of RemotePath, not the project folder, and
                    ' overwrites any copy in the startup folder.
                    webClient.DownloadFile(RemotePath & "autoupdate.exe", Application.StartupPath & "\autoupdate.exe")
                    System.Diagnostics.Process.Start(Application.StartupPath & "\autoupdate.exe", autoupdateCommand)
                    ' Set only after Process.Start has returned without throwing.
                    updateStarted = True
                End If
            End If

        Catch ex As Exception
            updateStarted = False
        End Try

        Return updateStarted

    End Function

End Class

''' <summary>
''' Holds one task. An unset date is Nothing, meaning Date.MinValue. Each date has a string form
''' (MM/dd/yyyy) and an AsDate form, and dates earlier than Created are refused.
''' </summary>
Public Class TaskListItem
    Private m_ID As Long
    Private m_Title As String
    Private m_Category As String
    Private m_Description As String
    Private m_Notes As String
    ''' <summary>
    ''' Defaults to today's date at midnight, so later dates are checked against it from the start.
    ''' </summary>
    Private m_Created As Date = Today
    Private m_Due As Date
    Private m_Started As Date
    Private m_Completed As Date
    Private m_Reported As Date

    Public Sub New()
        ' The default ID is the current tick count, a large positive Long.
        m_ID = Now.Ticks
    End Sub

    Public Property ID() As Long
        Get
            Return m_ID
        End Get
        Set(ByVal nValue As Long)
            ' Negative values are ignored and the previous ID is kept.
            If nValue > -1 Then
                m_ID = nValue
            End If
        End Set
    End Property

    Public Property Title() As String
        Get
            Return m_Title
        End Get
        Set(ByVal sValue As String)
            Dim rxSanitize As System.Text.RegularExpressions.Regex
            ' Removes bell, backspace, tab, CR, vertical tab, form feed, LF and escape anywhere in
            ' the text, so "A\tB" becomes "AB".
            rxSanitize = New System.Text.RegularExpressions.Regex("[\a\b\t\r\v\f\n\e]")
            m_Title = rxSanitize.Replace(sValue, "")
        End Set
    End Property
    Public Property Description() As String
        Get
            Return m_Description
        End Get
        Set(ByVal sValue As String)
            ' With no Multiline option, ^ matches only the start of the string, so only leading
            ' whitespace (newlines included) is removed; "  \n  x" becomes "x", and later lines
            ' keep their indentation.
            m_Description = Text.RegularExpressions.Regex.Replace(sValue, "^(\s+)", "", Text.RegularExpressions.RegexOptions.Singleline)
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return m_Notes
        End Get
        Set(ByVal sValue As String)
            m_Notes = sValue
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal sValue As String)
            ' Leading whitespace is trimmed first, then control characters are removed anywhere,
            ' so "  Work\tHome" becomes "WorkHome".
            m_Category = Text.RegularExpressions.Regex.Replace(sValue, "^(\s+)", "")
            m_Category = Text.RegularExpressions.Regex.Replace(m_Category, "[\a\b\t\r\v\f\n\e]", "")
        End Set
    End Property
    Public Property Created() As String
        Get
            Return DateToString(m_Created)
        End Get
        Set(ByVal sValue As String)
            ' An empty string clears the date, while unparsable text is swallowed and the old
            ' value stays.
            If sValue <> String.Empty Then
                Try
                    m_Created = StringToDate(sValue)
                Catch ex As Exception
                End Try
            Else
                ' Date.MinValue, which DateToString turns back into an empty string.
                m_Created = Nothing
            End If
        End Set
    End Property
    Public Property CreatedAsDate() As Date
        Get
            If m_Created <> Nothing Then
                Return m_Created
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal dValue As Date)
            ' No comparison with other dates is made, and changing Created later does not recheck
            ' Due, Started, Completed or Reported.
            If dValue <> Nothing Then
                m_Created = dValue
            Else
                m_Created = Nothing
            End If
        End Set
    End Property

    Public Property Due() As String
        Get
            Return DateToString(m_Due)
        End Get
        Set(ByVal sValue As String)
            If sValue <> String.Empty Then
                ' A parsed date earlier than Created is silently ignored and the old Due stays,
                ' whereas DueAsDate clears Due in that case. This earlier-than-Created rule is
                ' repeated in the Started, Completed and Reported setters.
                Try
                    ' If added the DateCreated check to ensure that the Due Date is on or after the Created Date
                    If StringToDate(sValue) >= m_Created Then
                        ' if all the checks have passed, then set the Due Date
                        m_Due = StringToDate(sValue)
                    End If
                Catch ex As Exception
                End Try
            Else
                m_Due = Nothing
            End If
        End Set
    End Property
    Public Property DueAsDate() As Date
        Get
            If m_Due <> Nothing Then
                Return m_Due
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal dValue As Date)
            ' Nothing is MinValue and so is below any set Created, which means passing Nothing
            ' clears Due. If Created is itself unset, every value passes.
            If dValue >= m_Created Then
                m_Due = dValue
            Else
                m_Due = Nothing
            End If
        End Set
    End Property

    Public Property Started() As String
        Get
            Return DateToString(m_Started)
        End Get
        Set(ByVal sValue As String)
            If sValue <> String.Empty Then
                Try
                    If StringToDate(sValue) >= m_Created Then
                        m_Started = StringToDate(sValue)
                    End If
                Catch ex As Exception
                End Try
            Else
                m_Started = Nothing
            End If
        End Set
    End Property
    Public Property StartedAsDate() As Date
        Get
            If m_Started <> Nothing Then
                Return m_Started
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal dValue As Date)
            If dValue >= m_Created Then
                m_Started = dValue
            Else
                m_Started = Nothing
            End If
        End Set
    End Property

    Public Property Completed() As String
        Get
            Return DateToString(m_Completed)
        End Get
        Set(ByVal sValue As String)
            If sValue <> String.Empty Then
                Try
                    If StringToDate(sValue) >= m_Created Then
                        m_Completed = StringToDate(sValue)
                    End If
                Catch ex As Exception
                End Try
            Else
                m_Completed = Nothing
            End If
        End Set
    End Property
    Public Property CompletedAsDate() As Date
        Get
            If m_Completed <> Nothing Then
                Return m_Completed
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal dValue As Date)
            If dValue >= m_Created Then
                m_Completed = dValue
            Else
                m_Completed = Nothing
            End If
        End Set
    End Property

    Public Property Reported() As String
        Get
            Return DateToString(m_Reported)
        End Get
        Set(ByVal sValue As String)
            If sValue <> String.Empty Then
                Try
                    If StringToDate(sValue) >= m_Created Then
                        m_Reported = StringToDate(sValue)
                    End If
                Catch ex As Exception
                End Try
            Else
                m_Reported = Nothing
            End If
        End Set
    End Property
    Public Property ReportedAsDate() As Date
        Get
            If m_Reported <> Nothing Then
                Return m_Reported
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal dValue As Date)
            If dValue >= m_Created Then
                m_Reported = dValue
            Else
                m_Reported = Nothing
            End If
        End Set
    End Property

    ''' <summary>
    ''' A list shows the item as its numeric ID.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CStr(ID)
    End Function

    ''' <summary>
    ''' The values are distinct bits, but CurrentStatus returns exactly one of them.
    ''' </summary>
    Public Enum enumStatus
        Created = 1
        Started = 2
        PastDue = 4
        Completed = 8
        Reported = 16
    End Enum
    ''' <summary>
    ''' The first match wins, in this order: Reported, Completed, PastDue, Started, Created. A
    ''' started task whose due day has passed therefore reports PastDue.
    ''' </summary>
    Public ReadOnly Property CurrentStatus() As enumStatus
        Get
            If Not m_Reported = Nothing Then
                Return enumStatus.Reported
            End If
            If Not m_Completed = Nothing Then
                Return enumStatus.Completed
            End If
            If Not m_Due = Nothing Then
                ' DateDiff counts day boundaries from now to the due date, so a task due yesterday
                ' gives -1 and is PastDue, while one due today gives 0 and is not.
                If DateDiff(DateInterval.Day, Now, m_Due) < 0 Then
                    Return enumStatus.PastDue
                End If
            End If
            If Not m_Started = Nothing Then
                Return enumStatus.Started
            End If
            Return enumStatus.Created
        End Get
    End Property

    Public Function DateToString(ByVal dateDate As Date) As String
        If Not dateDate = Nothing Then
            ' Always month/day/year whatever the culture, so month 3, day 7 gives "03/07/"
            ' followed by the year. The year is not padded.
            Return (ZeroPad(CStr(dateDate.Month), 2) & "/" & ZeroPad(CStr(dateDate.Day), 2) & "/" & dateDate.Year)
        Else
            Return String.Empty
        End If
    End Function

    ''' <summary>
    ''' Reads a date as DateToString writes it, month first whatever the culture.
    ''' </summary>
    Private Function StringToDate(ByVal sValue As String) As Date
        ' .Date drops the time so comparisons with Created are by whole day. Bad text throws
        ' FormatException, which the string setters catch.
        Return Date.Parse(sValue, Globalization.CultureInfo.InvariantCulture).Date
    End Function

    ''' <summary>
    ''' Left-pads with zeros up to Digits and leaves longer input untouched: ("7", 2) gives "07" and
    ''' ("123", 2) gives "123".
    ''' </summary>
    Public Function ZeroPad(ByVal Number As String, ByVal Digits As Integer) As String
        Dim toPadTo As Integer = Digits - Number.Length
        Dim sBuilder As New System.Text.StringBuilder
        If toPadTo > 0 Then
            sBuilder.Append("0"c, toPadTo)
        End If
        sBuilder.Append(Number)
        Return sBuilder.ToString
    End Function

End Class
