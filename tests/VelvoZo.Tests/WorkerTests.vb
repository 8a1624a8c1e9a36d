''' <summary>The worker masters (Staff, Driver, Labour and Salesman Entry share WorkerEntry), filled from the
''' COMPANY menu on an empty database and read by Attendence and the Labour Salary button.</summary>
Public Class WorkerTests
    ''' <summary>
    ''' Enter sets the code to "E" plus the id, then saves. Rate, OT rate and off day are passed as
    ''' text so callers can feed values that are not numbers.
    ''' </summary>
    Private Shared Sub Enter(ByVal f As WorkerEntry, ByVal id As String, ByVal name As String, ByVal rate As String, ByVal ot As String, ByVal off As String)
        f.wid.Text = id : f.ecod.Text = "E" & id : f.wnam.Text = name
        f.rat.Text = rate : f.ratOT.Text = ot : f.woff.Text = off
        f.csave.PerformClick()
    End Sub

    ''' <summary>
    ''' Cell 2 holds the worker name, and First throws if no row matches.
    ''' </summary>
    Private Shared Function Sheet(ByVal a As Attendence, ByVal name As String) As DataGridViewRow
        Return a.dg1.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(2).Value) = name)
    End Function

    <Fact>
    Public Sub WorkerEntry_StaffAndLabourFromTheMenu_AttendMonthSheetAndLabourSalary()
        Harness.Start()
        Dim d = Date.Today
        ' offDay is tomorrow's weekday, so today is never Ram's off day and his attendance today
        ' counts; for example, Saturday (6) gives (6+1) Mod 7 = 0, Sunday.
        Dim offDay = (CInt(d.DayOfWeek) + 1) Mod 7
        Dim off = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.DayNames(offDay)
        Dim m As New VelvoZo.MainMenu
        m.StaffEntryToolStripMenuItem1.PerformClick()
        Dim s = Opened(Of WorkerStaff)()
        Assert.Equal("Staff Entry", s.Text)
        Assert.Equal(7, s.woff.Items.Count)
        Enter(s, "1", "Ram", "500", "50", off)
        Enter(s, "2", "Shyam", "400", "40", "")
        ' Reusing ID 2 gives "ID already present."; an empty name gives "Empty ID or Name.";
        ' neither row is saved.
        Enter(s, "2", "Hari", "400", "40", "")
        Enter(s, "3", "", "400", "40", "")
        Assert.Equal({"ID already present.", "Empty ID or Name."}, Messages)
        ' A non-numeric ID and then a non-numeric rate are each expected to produce one message
        ' containing "Exception" and save nothing.
        Enter(s, "abc", "Hari", "400", "40", "")
        Enter(s, "3", "Hari", "abc", "40", "")
        Assert.Equal(2, Messages.Where(Function(x) x.Contains("Exception")).Count)
        Assert.Equal(2, Rows("select * from WorkerStaff").Count)
        ' Hari is saved as ID 3 and then deleted, which leaves Ram and Shyam as the only rows.
        Enter(s, "3", "Hari", "400", "40", "")
        s.cdele.PerformClick()
        ' Clicking row 1 loads Shyam into the form. The update with rate "abc" must keep 400, and
        ' only 450 is stored.
        Raise(s.dg1, "CellClick", New DataGridViewCellEventArgs(0, 1))
        Assert.Equal("Shyam", s.wnam.Text)
        s.rat.Text = "abc" : s.cupdat.PerformClick()
        Assert.Equal(400.0, CDbl(Rows("select RatePerDay from WorkerStaff where ID=2")(0)(0)))
        s.rat.Text = "450" : s.cupdat.PerformClick()
        Messages.Clear()
        Assert.Equal("2", s.co.Text)
        Dim w = Rows("select * from WorkerStaff order by ID")
        ' Columns 0, 2, 3, 14, 15 and 16 are checked against ID, code, name, daily rate, OT rate
        ' and off day; numbers come back as Double.
        Assert.Equal(New Object() {1.0, "E1", "Ram", 500.0, 50.0, off}, {0, 2, 3, 14, 15, 16}.Select(Function(i) w(0)(i)).ToArray)
        Assert.Equal(450.0, CDbl(w(1)(14)))
        m.LabourEntryToolStripMenuItem1.PerformClick()
        Dim l = Opened(Of WorkerLabour)()
        Assert.Equal("Labour Entry", l.Text)
        Enter(l, "1", "Mohan", "300", "30", "")

        m.AttendenceToolStripMenuItem.PerformClick()
        Dim a = Opened(Of Attendence)()
        a.aDat.Value = d : a.typ.Text = "Staff"
        ' The name list follows typ: only staff appear here, and only Mohan once typ is "Labour".
        Assert.Equal({"Ram", "Shyam"}, a.eNam.Items.Cast(Of String))
        a.BtnAtt.PerformClick()
        Assert.Equal("Record Found : 2", a.co.Text)
        a.selectAll.PerformClick()
        ' Column 9 carries Ram's OT hours, which later appear as "OT=2".
        a.dg1.Rows(0).Cells(9).Value = 2
        a.btnsave.PerformClick()
        ' After Button2 the save finds no selected row and saves nothing.
        a.BtnAtt.PerformClick() : a.Button2.PerformClick() : a.btnsave.PerformClick()
        Assert.Contains("Row Not Selected.", Messages)
        a.typ.Text = "Labour"
        Assert.Equal({"Mohan"}, a.eNam.Items.Cast(Of String))
        a.BtnAtt.PerformClick()
        RegisterTests.ExportFromBin(a.exp_excel)
        Assert.Contains("Mohan", IO.File.ReadAllText("report.xls"))
        a.selectAll.PerformClick()
        a.btnsave.PerformClick()
        ' Ram and Shyam from the first staff save plus Mohan from the labour save give three
        ' Present rows.
        Assert.Equal(3, Rows("select * from WorkerAttend where Present='Present'").Count)

        ' Month text is a three-letter name with a dot followed by the year; for example, month 3
        ' gives "Mar." and the four-digit year.
        a.cMon.Text = {"Jan.", "Feb.", "Mar.", "Apr.", "May.", "Jun.", "Jul.", "Aug.", "Sep.", "Oct.", "Nov.", "Dec."}(d.Month - 1) & d.Year
        a.Button1.PerformClick()
        Assert.Equal("Record Found : 3", a.co.Text)
        Dim ram = Sheet(a, "Ram")
        ' Day columns are named by the two-digit day, an underscore and the weekday name.
        Assert.Equal("In=9:00, Out=, OT=2", ram.Cells(a.dg1.Columns(d.ToString("dd") & "_" & d.ToString("dddd")).Index).Value)
        ' Every date of the month that falls on offDay must read "Offday" for Ram; Shyam has none
        ' because his off day is empty.
        Dim offs = Enumerable.Range(1, Date.DaysInMonth(d.Year, d.Month)).Count(Function(x) CInt(New Date(d.Year, d.Month, x).DayOfWeek) = offDay)
        Assert.Equal(offs, ram.Cells.Cast(Of DataGridViewCell).Count(Function(c) "Offday".Equals(c.Value)))
        Assert.Equal(0, Sheet(a, "Shyam").Cells.Cast(Of DataGridViewCell).Count(Function(c) "Offday".Equals(c.Value)))
        ' NetAmount is present days times rate plus OT hours times OT rate: 1×500 + 2×50 = 600.
        ' Shyam gets 1×450 = 450, and Mohan gets 1×300 = 300.
        Assert.Equal({1.0, 500.0, 2.0, 50.0, 600.0}, {"No_of_Present", "RatePerDay", "No_of_OT", "Rate_OT", "NetAmount"}.Select(Function(c) CDbl(ram.Cells(c).Value)))
        Assert.Equal(450.0, CDbl(Sheet(a, "Shyam").Cells("NetAmount").Value))
        Assert.Equal(300.0, CDbl(Sheet(a, "Mohan").Cells("NetAmount").Value))
        Assert.DoesNotContain(Messages, Function(x) x.Contains("Exception"))

        ' Button77's salary form lists labour workers only, so Mohan alone appears.
        Click(m.Button77)
        Assert.Equal({"Mohan"}, Opened(Of WorkerSalary)().payTo.Items.Cast(Of String))
    End Sub
End Class
