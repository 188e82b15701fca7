' Stand-in for the Infragistics control suite (Infragistics.Win.UltraWinSchedule): a calendar
' (UltraCalendarInfo) holding appointments and days, and day, week and month views that list the
' appointments of the days they show. In a view the user selects an appointment with a click,
' opens it with a double click (BeforeDisplayAppointmentDialog) and moves it to another day by
' dragging it there; a moved appointment raises SubObjectPropChanged.
Imports System.Collections.ObjectModel
Imports Infragistics.Shared

Namespace [Shared]
    Public Delegate Sub SubObjectPropChangeEventHandler(ByVal propChange As PropChangeInfo)
End Namespace

Namespace Win.UltraWinSchedule
    Public Enum ViewStyle
        Office2007
        OutlookGroupBy
    End Enum

    Public Enum TimeSlotInterval
        ThirtyMinutes
    End Enum

    Public Enum WeekendDisplayStyleEnum
        Full
        Compressed
    End Enum

    Public Enum CalendarInfoCategories
        None
    End Enum

    Public Enum CalendarLookCategories
        None
    End Enum

    Public Class AppointmentEventArgs
        Inherits EventArgs

        Public ReadOnly Property Appointment As Appointment

        Public Sub New(ByVal objAppointment As Appointment)
            Appointment = objAppointment
        End Sub
    End Class

    Public Class CancelableAppointmentEventArgs
        Inherits CancelEventArgs

        Public ReadOnly Property Appointment As Appointment

        Public Sub New(ByVal objAppointment As Appointment)
            Appointment = objAppointment
        End Sub
    End Class

    Public Class DisplayAppointmentDialogEventArgs
        Inherits CancelableAppointmentEventArgs

        Public Sub New(ByVal objAppointment As Appointment)
            MyBase.New(objAppointment)
        End Sub
    End Class

    Public Class DisplayAppointmentRecurrenceDialogEventArgs
        Inherits CancelableAppointmentEventArgs

        Public Sub New(ByVal objAppointment As Appointment)
            MyBase.New(objAppointment)
        End Sub
    End Class

    Public Class Appointment
        Private dtmStart As DateTime
        Private dtmEnd As DateTime

        Public Property Subject As String = ""
        Public Property Tag As Object
        Public Property Selected As Boolean
        Public Property AllDayEvent As Boolean

        Public Event SubObjectPropChanged As SubObjectPropChangeEventHandler

        Public Sub New(ByVal dtmStartDateTime As DateTime, ByVal dtmEndDateTime As DateTime)
            dtmStart = dtmStartDateTime
            dtmEnd = dtmEndDateTime
        End Sub

        Public Property StartDateTime As DateTime
            Get
                Return dtmStart
            End Get
            Set(ByVal value As DateTime)
                If value = dtmStart Then Return
                dtmStart = value
                RaiseEvent SubObjectPropChanged(New PropChangeInfo(Me, "StartDateTime"))
            End Set
        End Property

        Public Property EndDateTime As DateTime
            Get
                Return dtmEnd
            End Get
            Set(ByVal value As DateTime)
                If value = dtmEnd Then Return
                dtmEnd = value
                RaiseEvent SubObjectPropChanged(New PropChangeInfo(Me, "EndDateTime"))
            End Set
        End Property
    End Class

    Public Class AppointmentEnumerator
        Private ReadOnly items As List(Of Appointment)
        Private intIndex As Integer = -1

        Friend Sub New(ByVal list As List(Of Appointment))
            items = list
        End Sub

        Public Function MoveNext() As Boolean
            intIndex += 1
            Return intIndex < items.Count
        End Function

        Public ReadOnly Property Current As Appointment
            Get
                Return items(intIndex)
            End Get
        End Property
    End Class

    Public Class AppointmentsCollection
        Private ReadOnly items As New List(Of Appointment)
        Private ReadOnly info As UltraCalendarInfo

        Friend Sub New(ByVal owner As UltraCalendarInfo)
            info = owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal intIndex As Integer) As Appointment
            Get
                Return items(intIndex)
            End Get
        End Property

        Public Function Add(ByVal objAppointment As Appointment) As Appointment
            items.Add(objAppointment)
            info.OnAppointmentAdded(objAppointment)
            Return objAppointment
        End Function

        Public Sub Clear()
            For Each objAppointment As Appointment In items.ToArray()
                info.OnAppointmentRemoving(objAppointment)
            Next
            items.Clear()
            info.OnChanged()
        End Sub

        Public Function GetEnumerator() As AppointmentEnumerator
            Return New AppointmentEnumerator(items)
        End Function

        Friend Function OnDate(ByVal dtmDate As Date) As List(Of Appointment)
            ' Appointments match only on their start date, so one that spans several days is
            ' listed just on its first day, and AllDayEvent is not read. The real views draw such
            ' appointments across every day they cover and show all-day events in a band of their
            ' own.
            Return items.Where(Function(a) a.StartDateTime.Date = dtmDate.Date).OrderBy(Function(a) a.StartDateTime).ToList()
        End Function
    End Class

    Public Class DayOfWeekInfo
        Private ReadOnly enuDay As System.DayOfWeek

        Friend Sub New(ByVal day As System.DayOfWeek)
            enuDay = day
        End Sub

        ''' <summary>Monday to Friday are work days.</summary>
        Public ReadOnly Property IsWorkDay As Boolean
            Get
                Return enuDay <> System.DayOfWeek.Saturday AndAlso enuDay <> System.DayOfWeek.Sunday
            End Get
        End Property
    End Class

    Public Class Week
        Public ReadOnly Property FirstDate As Date

        Friend Sub New(ByVal dtmFirst As Date)
            FirstDate = dtmFirst
        End Sub
    End Class

    Public Class Day
        Private ReadOnly info As UltraCalendarInfo
        Private bSelected As Boolean

        Public ReadOnly Property [Date] As Date

        Friend Sub New(ByVal owner As UltraCalendarInfo, ByVal dtmDate As Date)
            info = owner
            [Date] = dtmDate.Date
        End Sub

        Public Property Selected As Boolean
            Get
                Return bSelected
            End Get
            Set(ByVal value As Boolean)
                bSelected = value
                info.OnChanged()
            End Set
        End Property

        Public ReadOnly Property DayOfWeek As DayOfWeekInfo
            Get
                Return New DayOfWeekInfo([Date].DayOfWeek)
            End Get
        End Property

        ''' <summary>The week (Sunday to Saturday) that holds this day.</summary>
        Public ReadOnly Property Week As Week
            Get
                ' In this stub the week always starts on Sunday: a Wednesday (DayOfWeek 3) steps
                ' back three days. The real calendar takes the first day of the week from its
                ' FirstDayOfWeek setting.
                Return New Week([Date].AddDays(-CInt([Date].DayOfWeek)))
            End Get
        End Property
    End Class

    Public Class SelectedDateRanges
        Private ReadOnly info As UltraCalendarInfo

        Friend Sub New(ByVal owner As UltraCalendarInfo)
            info = owner
        End Sub

        Public Sub Clear()
            For Each objDay As Day In info.Days.Values
                objDay.Selected = False
            Next
        End Sub
    End Class

    Public Class DataBindings
        Public Property BindingContextControl As Control
    End Class

    ''' <summary>The calendar shared by the views: appointments, days and the active day.</summary>
    Public Class UltraCalendarInfo
        Inherits Component
        Implements ISupportInitialize

        Friend ReadOnly Days As New Dictionary(Of Date, Day)
        Private objActiveDay As Day

        Public ReadOnly Property Appointments As AppointmentsCollection
        Public ReadOnly Property SelectedDateRanges As SelectedDateRanges
        Public ReadOnly Property DataBindingsForAppointments As New DataBindings
        Public ReadOnly Property DataBindingsForOwners As New DataBindings
        Public Property SaveSettingsCategories As CalendarInfoCategories
        Public Property AllowRecurringAppointments As Boolean
        Public Property ReminderImage As Image

        Public Event AfterAppointmentAdded(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event BeforeAppointmentRemoved(ByVal sender As Object, ByVal e As CancelableAppointmentEventArgs)
        Public Event BeforeDisplayAppointmentDialog(ByVal sender As Object, ByVal e As DisplayAppointmentDialogEventArgs)
        ''' <summary>
        ''' This stub never raises this event, since it shows no dialog. The real calendar raises it
        ''' before showing the recurrence dialog for a recurring appointment.
        ''' </summary>
        Public Event BeforeDisplayAppointmentRecurrenceDialog(ByVal sender As Object, ByVal e As DisplayAppointmentRecurrenceDialogEventArgs)
        Friend Event Changed As EventHandler

        Public Sub New()
            Appointments = New AppointmentsCollection(Me)
            SelectedDateRanges = New SelectedDateRanges(Me)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function GetDay(ByVal dtmDate As Date, ByVal bCreate As Boolean) As Day
            Dim objDay As Day = Nothing
            If Not Days.TryGetValue(dtmDate.Date, objDay) AndAlso bCreate Then
                objDay = New Day(Me, dtmDate)
                Days(dtmDate.Date) = objDay
            End If
            Return objDay
        End Function

        Public Property ActiveDay As Day
            Get
                If objActiveDay Is Nothing Then objActiveDay = GetDay(Date.Today, True)
                Return objActiveDay
            End Get
            Set(ByVal value As Day)
                objActiveDay = value
                OnChanged()
            End Set
        End Property

        Friend ReadOnly Property SelectedDays As List(Of Date)
            Get
                Return Days.Values.Where(Function(d) d.Selected).Select(Function(d) d.Date).OrderBy(Function(d) d).ToList()
            End Get
        End Property

        Friend Sub OnAppointmentAdded(ByVal objAppointment As Appointment)
            RaiseEvent AfterAppointmentAdded(Me, New AppointmentEventArgs(objAppointment))
            OnChanged()
        End Sub

        Friend Sub OnAppointmentRemoving(ByVal objAppointment As Appointment)
            RaiseEvent BeforeAppointmentRemoved(Me, New CancelableAppointmentEventArgs(objAppointment))
        End Sub

        ''' <summary>Asks the form whether to open the appointment; this stand-in has no dialog of its own.</summary>
        Friend Sub DisplayAppointmentDialog(ByVal objAppointment As Appointment)
            RaiseEvent BeforeDisplayAppointmentDialog(Me, New DisplayAppointmentDialogEventArgs(objAppointment))
        End Sub

        Friend Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class UltraCalendarLook
        Inherits Component

        ''' <summary>
        ''' No view in this stub reads ViewStyle or any other setting of the look. The real look
        ''' decides how the views linked to it are drawn.
        ''' </summary>
        Public Property ViewStyle As ViewStyle
        Public Property SaveSettingsInfoCategories As CalendarLookCategories

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    ''' <summary>
    ''' A view of the calendar: one cell per day shown, each listing the subjects and times of the
    ''' appointments on that day.
    ''' </summary>
    Public MustInherit Class ScheduleViewBase
        Inherits Control
        Implements ISupportInitialize

        Private objInfo As UltraCalendarInfo
        Private objDragged As Appointment
        Private ptDragStart As Point

        Public Property CalendarLook As UltraCalendarLook
        ''' <summary>
        ''' This is stored but not read, so no click-to-add prompt is drawn. The real views show
        ''' that prompt in an empty slot when it is enabled.
        ''' </summary>
        Public Property ShowClickToAddIndicator As DefaultableBoolean

        Protected Sub New()
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = SystemColors.Window
        End Sub

        Public Property CalendarInfo As UltraCalendarInfo
            Get
                Return objInfo
            End Get
            Set(ByVal value As UltraCalendarInfo)
                If objInfo IsNot Nothing Then RemoveHandler objInfo.Changed, AddressOf InfoChanged
                objInfo = value
                If value IsNot Nothing Then AddHandler value.Changed, AddressOf InfoChanged
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub InfoChanged(ByVal sender As Object, ByVal e As EventArgs)
            Invalidate()
        End Sub

        Public Sub ScrollDayIntoView(ByVal dtmDate As Date)
            ' The date is ignored and the view only repaints. Day and week views show a fixed set
            ' of days anyway. The real control scrolls until the given day is in sight.
            Invalidate()
        End Sub

        ''' <summary>The days this view shows.</summary>
        Protected MustOverride Function VisibleDays() As List(Of Date)

        Protected Overridable ReadOnly Property Columns As Integer
            Get
                Return Math.Max(1, VisibleDays().Count)
            End Get
        End Property

        Private Function CellBounds() As Dictionary(Of Date, Rectangle)
            Dim cells As New Dictionary(Of Date, Rectangle)
            Dim days As List(Of Date) = VisibleDays()
            Dim intColumns As Integer = Columns
            Dim intRows As Integer = Math.Max(1, CInt(Math.Ceiling(days.Count / intColumns)))
            Dim intWidth As Integer = Math.Max(1, Width \ intColumns)
            Dim intHeight As Integer = Math.Max(1, Height \ intRows)
            For i As Integer = 0 To days.Count - 1
                cells(days(i)) = New Rectangle((i Mod intColumns) * intWidth, (i \ intColumns) * intHeight, intWidth, intHeight)
            Next
            Return cells
        End Function

        Private Function AppointmentBounds() As Dictionary(Of Appointment, Rectangle)
            Dim bounds As New Dictionary(Of Appointment, Rectangle)
            If objInfo Is Nothing Then Return bounds
            Dim intLine As Integer = Font.Height + 2
            For Each cell As KeyValuePair(Of Date, Rectangle) In CellBounds()
                Dim intTop As Integer = cell.Value.Top + intLine + 2
                For Each objAppointment As Appointment In objInfo.Appointments.OnDate(cell.Key)
                    bounds(objAppointment) = New Rectangle(cell.Value.Left + 2, intTop, cell.Value.Width - 4, intLine)
                    intTop += intLine
                Next
            Next
            Return bounds
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If objInfo Is Nothing Then Return
            For Each cell As KeyValuePair(Of Date, Rectangle) In CellBounds()
                e.Graphics.DrawRectangle(SystemPens.ControlDark, cell.Value)
                Dim rectHeader As New Rectangle(cell.Value.Left, cell.Value.Top, cell.Value.Width, Font.Height + 2)
                e.Graphics.FillRectangle(If(cell.Key = objInfo.ActiveDay.Date, SystemBrushes.GradientActiveCaption, SystemBrushes.Control), rectHeader)
                TextRenderer.DrawText(e.Graphics, cell.Key.ToString("ddd d MMM"), Font, rectHeader, ForeColor)
            Next
            For Each pair As KeyValuePair(Of Appointment, Rectangle) In AppointmentBounds()
                If pair.Key.Selected Then e.Graphics.FillRectangle(SystemBrushes.Highlight, pair.Value)
                TextRenderer.DrawText(e.Graphics, pair.Key.StartDateTime.ToShortTimeString() & " " & pair.Key.Subject, Font, pair.Value, If(pair.Key.Selected, SystemColors.HighlightText, ForeColor), TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        Private Function AppointmentAt(ByVal pt As Point) As Appointment
            Return AppointmentBounds().Where(Function(p) p.Value.Contains(pt)).Select(Function(p) p.Key).FirstOrDefault()
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If objInfo Is Nothing Then Return
            Dim objHit As Appointment = AppointmentAt(e.Location)
            For i As Integer = 0 To objInfo.Appointments.Count - 1
                objInfo.Appointments(i).Selected = objInfo.Appointments(i) Is objHit
            Next
            objDragged = objHit
            ptDragStart = e.Location
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim objMoved As Appointment = objDragged
            objDragged = Nothing
            If objMoved Is Nothing OrElse Math.Abs(e.X - ptDragStart.X) + Math.Abs(e.Y - ptDragStart.Y) < 8 Then Return
            For Each cell As KeyValuePair(Of Date, Rectangle) In CellBounds()
                If cell.Value.Contains(e.Location) AndAlso cell.Key <> objMoved.StartDateTime.Date Then
                    Dim tsMove As TimeSpan = cell.Key - objMoved.StartDateTime.Date
                    objMoved.EndDateTime = objMoved.EndDateTime.Add(tsMove)
                    objMoved.StartDateTime = objMoved.StartDateTime.Add(tsMove)
                    Invalidate()
                End If
            Next
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            Dim objHit As Appointment = AppointmentAt(PointToClient(MousePosition))
            If objHit IsNot Nothing Then objInfo.DisplayAppointmentDialog(objHit)
        End Sub
    End Class

    ''' <summary>Shows the selected days, or the active day when none is selected.</summary>
    Public Class UltraDayView
        Inherits ScheduleViewBase

        ''' <summary>
        ''' This is stored but not read. The day view is only a list of appointments per day, with
        ''' no time slots. The real day view draws its rows at this interval, such as half-hour
        ''' slots.
        ''' </summary>
        Public Property TimeSlotInterval As TimeSlotInterval

        Protected Overrides Function VisibleDays() As List(Of Date)
            If CalendarInfo Is Nothing Then Return New List(Of Date)
            Dim days As List(Of Date) = CalendarInfo.SelectedDays
            If days.Count = 0 Then days.Add(CalendarInfo.ActiveDay.Date)
            Return days
        End Function
    End Class

    ''' <summary>Shows the week of the active day.</summary>
    Public Class UltraWeekView
        Inherits ScheduleViewBase

        Protected Overrides Function VisibleDays() As List(Of Date)
            If CalendarInfo Is Nothing Then Return New List(Of Date)
            Dim dtmFirst As Date = CalendarInfo.ActiveDay.Week.FirstDate
            Return Enumerable.Range(0, 7).Select(Function(i) dtmFirst.AddDays(i)).ToList()
        End Function
    End Class

    ''' <summary>Shows the six weeks around the month of the active day.</summary>
    Public Class UltraMonthViewSingle
        Inherits ScheduleViewBase

        ''' <summary>
        ''' This is stored but not read: Saturday and Sunday always get full cells of their own. In
        ''' the real month view, Compressed makes the two weekend days share one cell.
        ''' </summary>
        Public Property WeekendDisplayStyle As WeekendDisplayStyleEnum

        Protected Overrides ReadOnly Property Columns As Integer
            Get
                Return 7
            End Get
        End Property

        Protected Overrides Function VisibleDays() As List(Of Date)
            If CalendarInfo Is Nothing Then Return New List(Of Date)
            Dim dtmMonth As Date = CalendarInfo.ActiveDay.Date.AddDays(1 - CalendarInfo.ActiveDay.Date.Day)
            Dim dtmFirst As Date = dtmMonth.AddDays(-CInt(dtmMonth.DayOfWeek))
            Return Enumerable.Range(0, 42).Select(Function(i) dtmFirst.AddDays(i)).ToList()
        End Function
    End Class

    ''' <summary>A small month calendar: the date picked becomes the calendar's active, selected day.</summary>
    Public Class UltraMonthViewMulti
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly calMonth As New MonthCalendar With {.MaxSelectionCount = 1}

        Public Property CalendarInfo As UltraCalendarInfo
        Public Property CalendarLook As UltraCalendarLook
        ''' <summary>
        ''' This is stored but not read. The control always holds a single MonthCalendar, and
        ''' nothing sizes or places it. The real control shows as many months, in rows and columns,
        ''' as this size gives.
        ''' </summary>
        Public Property MonthDimensions As Size

        Public Sub New()
            Controls.Add(calMonth)
            AddHandler calMonth.DateSelected, AddressOf DateSelected
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub DateSelected(ByVal sender As Object, ByVal e As DateRangeEventArgs)
            If CalendarInfo Is Nothing Then Return
            CalendarInfo.SelectedDateRanges.Clear()
            CalendarInfo.ActiveDay = CalendarInfo.GetDay(e.Start, True)
            CalendarInfo.ActiveDay.Selected = True
        End Sub
    End Class
End Namespace
