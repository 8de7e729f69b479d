' Shows the progress of a data transfer that other code drives by setting the record and
' sub-record counters, their totals and the record text through the properties. Load resets the
' record counter and starts TimerShow, and each tick redraws a spinner, an overall bar, a
' sub-record bar, a percentage and an estimate of the time left. Progress is always the item count
' countRecord * totalSubRecords + countSubRecord over totalRecords * totalSubRecords. Closing with
' an OK result is refused. Any other close clears IsOpen and stops the timer.
Option Explicit On


Public Class FormTrasmissione

#Region "Const & Enum & Var"
    '------------------------------------------------------------
    ' ENUMERATIVI
    '------------------------------------------------------------
    Private Const DISCONNECTED As Integer = 0
    Private Const CONNECTING As Integer = 1
    Private Const CONNECTED As Integer = 2

    '------------------------------------------------------------
    ' VARIABILI PRIVATE
    '------------------------------------------------------------
    Private countRecord As Integer
    Private countSubRecord As Integer
    Private totalRecords As Integer
    Private totalSubRecords As Integer
    Private strRecord As String
    Private timeStart As DateTime
    Private countTicks As Integer
    ''' <summary>
    ''' Backs IsOpen. It is set True in Load and False only when a close is allowed through.
    ''' </summary>
    Private formStatus As Boolean

    '------------------------------------------------------------
    ' VARIABILI
    '------------------------------------------------------------
    Private holdCountRecord As Integer

#End Region

#Region "Properties"

    Public Property IsOpen() As Boolean
        Get
            Return formStatus
        End Get
        Set(ByVal value As Boolean)
            formStatus = value
        End Set
    End Property
    Public Property RecordCounter() As Integer
        Get
            Return countRecord
        End Get
        Set(ByVal value As Integer)
            countRecord = value
        End Set
    End Property
    Public Property SubRecordCounter() As Integer
        Get
            Return countSubRecord
        End Get
        Set(ByVal value As Integer)
            countSubRecord = value
        End Set
    End Property
    Public Property MaxRecords() As Integer
        Get
            Return totalRecords
        End Get
        Set(ByVal value As Integer)
            totalRecords = value
        End Set
    End Property
    Public Property MaxSubRecords() As Integer
        Get
            Return totalSubRecords
        End Get
        Set(ByVal value As Integer)
            totalSubRecords = value
        End Set
    End Property
    Public Property TextRecord() As String
        Get
            Return strRecord
        End Get
        Set(ByVal value As String)
            strRecord = value
        End Set
    End Property
    Public Property StartTime() As DateTime
        Get
            Return timeStart
        End Get
        Set(ByVal value As DateTime)
            timeStart = value
        End Set
    End Property

#End Region

#Region "Button"

    Private Sub FormTrasmissione_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' While DialogResult is OK the close is cancelled and the form stays up. Otherwise
        ' stopping the timer ends all label updates.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            e.Cancel = True
        Else
            IsOpen = False
            TimerShow.Stop()
        End If
    End Sub

    Private Sub FormTrasmissione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IsOpen = True
        RecordCounter = 0
        ' Starting at -1 lets the first tick in single sub-record mode see holdCountRecord <
        ' countRecord (0) and clear the sub bar.
        holdCountRecord = -1
        StartTime = Now
        ' With more than 2 records the form starts invisible and fades in on the timer. Otherwise
        ' it shows at once at 0.9 opacity.
        If totalRecords > 2 Then
            Me.Opacity = 0
        Else
            Me.Opacity = 0.9
        End If
        TimerShow.Start()
    End Sub
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        FormMain.DisableDataTransfer()
    End Sub

#End Region

#Region "Timer"

    Private Sub TimerShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShow.Tick

        Dim Delta As Single
        Dim percent As Integer
        Dim actualRecord As Double
        Dim numberRecord As Integer
        Dim diffTime As TimeSpan

        ' FluidAnimation
        If Me.Opacity < 0.9 Then
            ' The fade adds 0.05 per 10 ms tick, so from 0 it reaches 0.9 in about 18 ticks, then
            ' the timer slows to 50 ms.
            If TimerShow.Interval <> 10 Then TimerShow.Interval = 10
            Me.Opacity = Me.Opacity + 0.05
        Else
            If TimerShow.Interval <> 50 Then TimerShow.Interval = 50
        End If

        ' Animazione INTERO
        Select Case LblTickBar.Text
            ' Cycles the spinner / - \ |. Any other text is left as it is, so the label must start
            ' with one of these four.
            Case "/"
                LblTickBar.Text = "-"
            Case "-"
                LblTickBar.Text = "\"
            Case "\"
                LblTickBar.Text = "|"
            Case "|"
                LblTickBar.Text = "/"
        End Select

        LblRecord.Text = strRecord
        ' With both counters at zero or below, the overall bar is emptied, the estimate is hidden
        ' and its refresh count restarts.
        If countRecord <= 0 AndAlso countSubRecord <= 0 Then
            countTicks = 0
            LblTime.Visible = False
            LblDescrTime.Visible = False

            LblBar.Text = String.Empty

        End If

        If countSubRecord <= 0 Then

            ' With several sub-records the sub bar empties whenever the sub counter drops to zero.
            ' With one, it empties once per new countRecord value, tracked in holdCountRecord.
            If totalSubRecords > 1 Then
                LblSubBar.Text = String.Empty
            ElseIf holdCountRecord < countRecord Then
                holdCountRecord = countRecord
                LblSubBar.Text = String.Empty
            End If


        End If


        ' Pixels left for a bar after the first table column and the spinner.
        Delta = TlpBar.Width - TlpBar.ColumnStyles(0).Width - LblTickBar.Width
        ' Example: Delta 400, 4 records of 5 sub-records, countRecord 1 and countSubRecord 2 give
        ' 400 / 20 * 7 = 140 pixels.
        actualRecord = (Delta / (totalRecords * totalSubRecords)) * (countSubRecord + (countRecord * totalSubRecords))

        numberRecord = actualRecord

        ' The bar only grows here, one "=" at a time, until its width reaches the target. It
        ' shrinks only through the clearing above.
        Do Until LblBar.Width >= numberRecord
            LblBar.Text += "="
        Loop

        If totalSubRecords > 1 Then

            'SubRecords  
            actualRecord = (Delta / totalSubRecords) * (countSubRecord)
            numberRecord = actualRecord

            Do Until LblSubBar.Width >= numberRecord
                LblSubBar.Text += "="
            Loop
        Else
            ' SingleRecord
            actualRecord = Delta
            numberRecord = actualRecord
            ' No real sub progress exists here, so the bar grows by a fixed chunk on each tick
            ' while it is no wider than Delta. The chunk is 8 characters if MaxSubRecords exceeds
            ' FormMain.MAX_DESCRIPTION_ROWS_STD, otherwise 20.
            If LblSubBar.Width <= Delta Then
                If MaxSubRecords > FormMain.MAX_DESCRIPTION_ROWS_STD Then
                    LblSubBar.Text += "========"

                Else
                    LblSubBar.Text += "===================="
                End If
            End If
        End If

        ' Aggiornamento percentuale
        percent = 100 / (totalRecords * totalSubRecords) * (countSubRecord + (countRecord * totalSubRecords))
        ' Same ratio as the bar. 100 / 20 * 7 = 35, and assigning to Integer rounds the result.
        LblPercentBar.Text = percent.ToString & " %"

        ' Aggiornamento tempi
        numberRecord = (countRecord * totalSubRecords) + countSubRecord
        ' No estimate is made until more than one item is done.
        If numberRecord > 1 Then
            Dim timeNow As DateTime = Now

            diffTime = timeNow.Subtract(timeStart)

            ' Remaining time is elapsed / done * total - elapsed. Example: 60 s for 7 of 20 items
            ' gives about 171.4 s in total, so about 111.4 s are left.
            diffTime = TimeSpan.FromTicks(TimeSpan.FromTicks(diffTime.Ticks / numberRecord).Ticks * (totalRecords * totalSubRecords)) - diffTime

            ' The label refreshes only after 10 + 5 * remaining-minutes ticks. 111.4 s needs 20
            ' ticks, about one second at 50 ms, and longer estimates refresh more rarely.
            If countTicks >= 10 + (diffTime.TotalMinutes * 5) Then
                ' From 100 s up, whole hours are shown from 60 minutes on, then Minutes + 1
                ' minutes, so 111.4 s shows "2 minuti". From 60 to 99 s, minute and seconds are
                ' shown. Below 60 s, only seconds.
                If diffTime.TotalSeconds >= 100 Then

                    If diffTime.TotalMinutes >= 60 Then
                        If diffTime.TotalMinutes >= 120 Then

                            LblTime.Text = Math.Floor(diffTime.TotalHours).ToString & " ore e "
                        Else
                            LblTime.Text = Math.Floor(diffTime.TotalHours).ToString & " ora e "
                        End If
                    Else
                        LblTime.Text = String.Empty
                    End If

                    LblTime.Text += (diffTime.Minutes + 1).ToString & " minuti"
                ElseIf diffTime.TotalSeconds >= 60 Then
                    LblTime.Text = "1 minuto e " + diffTime.Seconds.ToString + " secondi"
                Else
                    LblTime.Text = diffTime.Seconds.ToString + " secondi"
                End If

                LblTime.Visible = True
                LblDescrTime.Visible = True
                countTicks = 0
            Else
                countTicks += 1
            End If

        End If

    End Sub

#End Region

End Class
