Option Compare Text
Imports System.Data.SQLite
Imports System.Data.SqlClient
Imports System.Management

''' <summary>
''' Keeps the firm's registration details in the local tblfirm table and manages a per-machine
''' licence whose state lives in three My.Settings values: ackey, verifydate and keyid. On load,
''' pp_filldetails copies the first tblfirm row into the text boxes, and Save either inserts or
''' updates depending on whether that row supplied an id. The licence handlers identify the machine
''' by the C: drive volume serial number, read through WMI. They use the shared constring field to
''' open a remote connection, read or write request and key rows, and store RijndaelSimple-encrypted
''' strings built from the returned rows in settings. constring is filled only after LinkLabel1 or
''' Button5 downloads and decrypts the remote configuration, so those steps must come before any
''' handler that opens a connection with it. The offline group box writes the three settings values
''' directly from pasted text.
''' </summary>
Public Class Registration
    ''' <summary>
    ''' Base folder of the running executable; LinkLabel3_LinkClicked appends "/img" to it.
    ''' </summary>
    Dim appPath As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Connection string built from the decrypted remote configuration in LinkLabel1_LinkClicked
    ''' and Button5_Click_1; it stays Nothing until one of them succeeds, and every handler that
    ''' opens its own connection reads it.
    ''' </summary>
    Private constring As String
    Public Sub New()
        InitializeComponent()
        ' Given before its window is made: under Mono a window moved under the MDI client afterwards
        ' still gets messages once it is closed.
        Me.MdiParent = MDIParent1
    End Sub

    Private Sub Registration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Repeats the parent assignment made in the constructor and fixes the border so the dialog
        ' cannot be resized.
        Me.MdiParent = MDIParent1
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        ' Fills the fields from tblfirm, which also decides whether Save will insert or update.
        Call pp_filldetails()
    End Sub
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    ''' <summary>
    ''' txtid is set only by pp_filldetails from User_ID, so an empty id means tblfirm had no row at
    ''' load and a new row is inserted, while any id routes to the update.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If txtid.Text = "" Then
            Call pp_save()
        Else
            Call pp_update()
        End If
    End Sub

    ''' <summary>
    ''' Inserts the firm row through the shared con connection, binding every value as a parameter
    ''' so quotes in the text are stored as data, then writes the footer text to My.Settings.ackey.
    ''' </summary>
    Private Sub pp_save()


        Dim da As New SQLiteDataAdapter
        Dim currentdate As String

        Dim a As DateTime = DateTime.Now
        Dim query As String
        currentdate = a.Month.ToString() + "/" + a.Day.ToString() + "/" + a.Year.ToString()

        ' Parameters are matched by name, so each @name added below must appear here exactly once.
        query = "insert into tblfirm (User_Name, User_Address, User_GSTIN, User_Cname, User_Mobile, user_email, user_emailpswd, user_key) values (@User_Name, @User_Address, @User_GSTIN, @User_Cname, @User_Mobile, @user_email, @user_emailpswd, @user_key)"

        Try
            da.InsertCommand = New SQLiteCommand(query, con)
            da.InsertCommand.Parameters.AddWithValue("@User_Name", txtname.Text)
            da.InsertCommand.Parameters.AddWithValue("@User_Address", txtadds.Text)
            da.InsertCommand.Parameters.AddWithValue("@User_GSTIN", txtgst.Text)
            da.InsertCommand.Parameters.AddWithValue("@User_Cname", txtcontact.Text)
            da.InsertCommand.Parameters.AddWithValue("@User_Mobile", txtno.Text)
            da.InsertCommand.Parameters.AddWithValue("@user_email", txtgmail.Text)
            da.InsertCommand.Parameters.AddWithValue("@user_emailpswd", txtgmailpassword.Text)
            da.InsertCommand.Parameters.AddWithValue("@user_key", txtregkey.Text)
            da.InsertCommand.ExecuteNonQuery()
            ' The footer holds the encrypted activation code shown on screen, so saving the form
            ' stores whatever the footer contains as ackey; this runs only after the insert
            ' succeeded, and a failed insert leaves settings untouched.
            My.Settings.ackey = txtfooter.Text
            My.Settings.Save()
            MsgBox("Data Saved Sucessful.")

        Catch ex As Exception
            MsgBox("Data Not Saved.." + Err.Description, vbCritical)
            Exit Sub
        End Try


    End Sub
    ''' <summary>
    ''' Rewrites the firm details with the same eight fields as pp_save; unlike pp_save it does not
    ''' touch My.Settings.
    ''' </summary>
    Private Sub pp_update()
        Dim da As New SQLiteDataAdapter
        Try
            Dim id As String
            ' With no WHERE clause the statement writes every row of tblfirm; the form treats the
            ' table as one firm, since pp_filldetails reads only row 0.
            id = "UPDATE tblfirm SET User_Name=@User_Name, User_Address=@User_Address, User_GSTIN=@User_GSTIN, User_Cname=@User_Cname, User_Mobile=@User_Mobile, user_email=@user_email, user_emailpswd=@user_emailpswd, user_key=@user_key"
            ' Disposing the command at End Using does not close the shared con connection, which
            ' other methods keep using.
            Using cm As New SQLiteCommand(id, con)
                cm.Parameters.AddWithValue("@User_Name", txtname.Text)
                cm.Parameters.AddWithValue("@User_Address", txtadds.Text)
                cm.Parameters.AddWithValue("@User_GSTIN", txtgst.Text)
                cm.Parameters.AddWithValue("@User_Cname", txtcontact.Text)
                cm.Parameters.AddWithValue("@User_Mobile", txtno.Text)
                cm.Parameters.AddWithValue("@user_email", txtgmail.Text)
                cm.Parameters.AddWithValue("@user_emailpswd", txtgmailpassword.Text)
                cm.Parameters.AddWithValue("@user_key", txtregkey.Text)
                cm.ExecuteNonQuery()
            End Using

            MsgBox("Data Updated Sucessfully")
        Catch ex As Exception
            MsgBox("Data Not Saved" + Err.Description, vbCritical)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reads every tblfirm row but uses only the first; on an empty table nothing is changed, so
    ''' txtid stays empty and the button keeps its designer caption.
    ''' </summary>
    Public Sub pp_filldetails()
        Dim query As String
        Dim data As New DataTable
        Dim da As New SQLiteDataAdapter
        query = "select * from tblfirm"
        da.SelectCommand = New SQLiteCommand(query, con)
        da.Fill(data)
        If data.Rows.Count <> 0 Then
            txtid.Text = data.Rows(0)("User_ID").ToString
            Dim _data As String
            Dim ac As String
            ' The stored activation code is decrypted and split on "/", the separator the licence
            ' handlers use when they build it.
            ac = RijndaelSimple.Decrypt(My.Settings.ackey)
            _data = ac
            Dim Seperator() As String = {"/"}
            Dim ArrayData() As String

            ' VB compares a Nothing string as equal to "", so an empty or missing decrypted value
            ' skips the split.
            If _data <> Nothing Then
                ArrayData = _data.Split(Seperator, StringSplitOptions.None)

            End If
            txtname.Text = data.Rows(0)("User_Name").ToString
            txtadds.Text = data.Rows(0)("User_Address").ToString
            txtregkey.Text = data.Rows(0)("User_key").ToString
            txtgst.Text = data.Rows(0)("User_GSTIN").ToString
            txtcontact.Text = data.Rows(0)("User_Cname").ToString
            txtno.Text = data.Rows(0)("User_Mobile").ToString
            ' The footer shows the still-encrypted settings value, not the decrypted text, so
            ' pp_save writes back the same ciphertext unless the user edits it.
            txtfooter.Text = My.Settings.ackey
            txtgmail.Text = data.Rows(0)("user_email").ToString
            txtgmailpassword.Text = data.Rows(0)("user_emailpswd").ToString
            ' The caption only signals the mode; btnsave_Click chooses insert or update from
            ' txtid, not from this text.
            btnsave.Text = "Update"
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

    End Sub


    ''' <summary>
    ''' Deactivates this machine by writing an encrypted code with the fixed date 1900-01-01 both to
    ''' the tblrequest row for this disk and to local settings.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim a As String
        ' MsgBox returns MsgBoxResult.Yes, whose value is 6; the string holds it as "6" and the
        ' comparison converts it back to a number, so No (7) skips everything.
        a = MsgBox("Do You Want To De-activate Permanently ?", MsgBoxStyle.YesNo)
        If a = 6 Then

            Dim Con As New SQLiteConnection
            Dim da As New SQLiteDataAdapter
            Dim dt As New DataTable
            Dim query As String
            Dim Todaydate As DateTime
            Dim defaultvalidity As String
            Todaydate = DateTime.Now()
            defaultvalidity = "1900/01/01"
            ' WMI object for logical disk C:; its VolumeSerialNumber is the machine id stored in
            ' the macid columns.
            Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
            Dim strHddno As String
            disk.Get()
            strHddno = disk("VolumeSerialNumber").ToString()
            Dim newactivationcode As String
            Try

                ' Example: serial ABCD1234 gives "/1900-01-01/ABCD1234", which splits on "/" into
                ' an empty status field, the date and the serial.
                newactivationcode = RijndaelSimple.Encrypt("/" + "1900-01-01" + "/" + strHddno)

                ' Needs constring from one of the configuration handlers; while it is Nothing,
                ' Open throws and the Catch shows the error.
                Con.ConnectionString = constring
                Con.Open()

                ' Only rows whose macid equals this disk's serial are changed; if none match, the
                ' update affects nothing, no error is raised, and the settings are still
                ' overwritten below.
                query = "update tblrequest set accode=@accode,validity='1900-01-01' where macid=@macid"
                da.UpdateCommand = New SQLiteCommand(query, Con)
                da.UpdateCommand.Parameters.AddWithValue("@accode", newactivationcode)
                da.UpdateCommand.Parameters.AddWithValue("@macid", strHddno)
                da.UpdateCommand.ExecuteNonQuery()
                Con.Close()
                ' The database update runs before the settings change, so a failure there leaves
                ' the old ackey in place.
                txtfooter.Text = newactivationcode

                My.Settings.ackey = newactivationcode

                My.Settings.Save()
                MsgBox("De-activation Done.")
            Catch ex As Exception

                If Con.State = ConnectionState.Open Then Con.Close()
                MsgBox("Error.." + Err.Description, vbCritical)
            End Try
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Opens the img folder beside the executable through the shell.
        Process.Start(appPath + "/img")
    End Sub

    ''' <summary>
    ''' Collects the serial of the first physical media entry and the first processor id, and shows
    ''' them joined by "|" in TextBox1, for example "S1|P1".
    ''' </summary>
    Private Sub hddno()
        Dim hddId, processid As String
        Dim d As DateTime = DateTime.Now
        Dim s As String = d.ToString("yyyy-MM-dd")
        ' Val("31") - 1 is 30, so e is the date thirty days from today, formatted yyyy-MM-dd.
        Dim e As String = d.AddDays(Val("31") - 1).ToString("yyyy-MM-dd")
        Dim p As New System.Management.ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        p.Get()
        strHddno = p("VolumeSerialNumber").ToString()
        Dim searcherhdd As New Management.ManagementObjectSearcher _
             ("SELECT * FROM Win32_PhysicalMedia")
        ' Exit For keeps only the first object the searcher returns.
        For Each queryObhdd As ManagementObject In searcherhdd.Get
            hddId = queryObhdd("SerialNumber").ToString
            Exit For
        Next

        'For Processor Id .  This will get you system processor information
        Dim searcherprocessor As New Management.ManagementObjectSearcher _
            ("SELECT ProcessorId FROM Win32_Processor")
        For Each queryObjprocessor As ManagementObject In searcherprocessor.Get
            processid = queryObjprocessor("ProcessorId").ToString
            Exit For
        Next
        ' Comparing to Nothing is also true for "", so an empty serial or id is shown as "-".
        If hddId = Nothing Then
            hddId = "-"
        End If
        If processid = Nothing Then
            processid = "-"
        End If
        If strHddno = Nothing Then
            strHddno = "-"
        End If

        TextBox1.Text = hddId + "|" + processid
    End Sub

    ''' <summary>
    ''' Fetches the licence for the key typed in txtoldkey from tblkey for this disk and stores
    ''' encrypted ackey, verifydate and keyid values; an empty key returns before any WMI or network
    ''' work.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btngetlicdetails.Click
        If txtoldkey.Text = "" Then Exit Sub
        Dim Con As New SqlConnection
        Dim da As New SqlDataAdapter
        Dim dt As New DataTable
        Dim query As String
        Dim Todaydate As DateTime
        Dim todatestring As String

        Todaydate = DateTime.Now
        todatestring = Todaydate.Month.ToString() + "/" + Todaydate.Day.ToString() + "/" + Todaydate.Year.ToString()

        Dim v As DateTime
        Dim vs As String
        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()
        Dim enccode As String

        Dim d As DateTime
        Dim ds As String
        Dim y As String

        Try

            Con.ConnectionString = constring
            Con.Open()

            ' Rows with current_status '0' are excluded, and the request handlers on this form
            ' insert their tblkey rows with status 0, so a new or moved key is found only after
            ' its status has been changed to another value. kid descending puts the newest match
            ' first.
            query = "select uniqe_id,next_verify,[current_status],[validity],[macid],[ftp],[f4] FROM tblkey where uniqe_id=@uniqe_id and macid=@macid and [current_status]!= '0' order by kid desc"
            da.SelectCommand = New SqlCommand(query, Con)
            da.SelectCommand.Parameters.AddWithValue("@uniqe_id", txtoldkey.Text)
            da.SelectCommand.Parameters.AddWithValue("@macid", strHddno)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                ' The validity value is converted to DateTime through its string form in the
                ' current culture, then reformatted as yyyy-MM-dd so the encrypted text has one
                ' fixed date layout.
                v = dt.Rows(0)("validity").ToString
                vs = v.ToString("yyyy-MM-dd")

                ' Five fields joined by "/": status, validity, macid, ftp and f4. For example
                ' status 1, serial S and empty ftp and f4 give "1/<validity>/S//".
                enccode = RijndaelSimple.Encrypt(dt.Rows(0)("current_status").ToString + "/" + vs + "/" + dt.Rows(0)("macid").ToString + "/" + dt.Rows(0)("ftp").ToString + "/" + dt.Rows(0)("f4").ToString)
                txtfooter.Text = enccode

                My.Settings.ackey = enccode

                d = dt.Rows(0)("next_verify").ToString
                ds = d.ToString("yyyy-MM-dd")
                ' verifydate holds serial then next_verify date; the no-row branch below stores
                ' the date alone, without a serial.
                y = RijndaelSimple.Encrypt(strHddno + "/" + ds)

                My.Settings.verifydate = y
                My.Settings.keyid = dt.Rows(0)("uniqe_id").ToString
                My.Settings.Save()
            Else
                ' With no matching key the footer is cleared and verifydate is set to today, while
                ' My.Settings.ackey keeps its previous value; the success message is still shown
                ' below.
                txtfooter.Text = ""

                Dim Todaydate1 As DateTime
                Dim todatestring1 As String
                Todaydate1 = DateTime.Now()
                todatestring1 = Todaydate1.ToString("yyyy-MM-dd")
                y = RijndaelSimple.Encrypt(todatestring1)
                My.Settings.verifydate = y
                My.Settings.Save()
            End If
            Con.Close()

            MsgBox("Activation successful.", MsgBoxStyle.Information)
        Catch ex As Exception

            If Con.State = ConnectionState.Open Then Con.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try
    End Sub
    ''' <summary>
    ''' In one SQLite transaction, resets the accode of requests whose payment equals the old key,
    ''' adds a new request row for this disk, then loads the newest request with a code into the
    ''' footer and the key box; any exception rolls back all three steps.
    ''' </summary>
    Private Sub PP_SaveHeader_And_Details()
        Dim conn As New SQLiteConnection
        conn.ConnectionString = constring
        conn.Open()

        Dim trans As SQLiteTransaction
        trans = conn.BeginTransaction()


        Dim da As New SQLiteDataAdapter
        Dim da1 As New SQLiteDataAdapter

        Dim query As String
        Dim dt As New DataTable
        Dim Todaydate As DateTime
        Dim defaultvalidity As String
        Todaydate = DateTime.Now()
        defaultvalidity = "1900/01/01"
        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()

        Dim newactivationcode As String
        Try
            newactivationcode = RijndaelSimple.Encrypt("/" + "1900-01-01" + "/" + strHddno)

            ' Every tblrequest row with this payment value receives the new code and the fixed
            ' validity, whatever its macid.
            query = "update tblrequest set accode=@accode,validity='1900-01-01' where payment=@payment"
            da.UpdateCommand = New SQLiteCommand(query, conn, trans)
            da.UpdateCommand.Parameters.AddWithValue("@accode", newactivationcode)
            da.UpdateCommand.Parameters.AddWithValue("@payment", txtoldkey.Text)
            da.UpdateCommand.ExecuteNonQuery()

            ' A positional insert, so tblrequest must have exactly these eleven columns in this
            ' order; @regdate is bound to the string "1900/01/01".
            query = "insert into tblrequest values (@regdate,@firm,@adress,@cp,@mob,@macid,'','',@payment,'','')"
            da.InsertCommand = New SQLiteCommand(query, conn, trans)
            da.InsertCommand.Parameters.AddWithValue("@regdate", defaultvalidity)
            da.InsertCommand.Parameters.AddWithValue("@firm", txtname.Text)
            da.InsertCommand.Parameters.AddWithValue("@adress", txtadds.Text)
            da.InsertCommand.Parameters.AddWithValue("@cp", txtcontact.Text)
            da.InsertCommand.Parameters.AddWithValue("@mob", txtno.Text)
            da.InsertCommand.Parameters.AddWithValue("@macid", strHddno)
            da.InsertCommand.Parameters.AddWithValue("@payment", txtoldkey.Text)
            da.InsertCommand.ExecuteNonQuery()

            ' The inserted row has accode '', so it is skipped, and the newest row updated above
            ' (highest rid) is the one shown.
            query = "select accode,payment from tblrequest where macid=@macid and accode!= '' order by rid desc"
            da.SelectCommand = New SQLiteCommand(query, conn, trans)
            da.SelectCommand.Parameters.AddWithValue("@macid", strHddno)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                txtfooter.Text = dt.Rows(0)("accode").ToString
                txtregkey.Text = dt.Rows(0)("payment").ToString

            End If
            trans.Commit()
            conn.Close()
        Catch ex As Exception
            trans.Rollback()
            If conn.State = ConnectionState.Open Then conn.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the key in txtoldkey to this machine inside one SqlClient transaction: it finds the
    ''' client that owns the key, sets status '0' on that key's rows for other disks, and adds a
    ''' status-0 row for this disk, which btngetlicdetails will skip until its status changes.
    ''' </summary>
    Private Sub btnchangesystemid_Click(sender As Object, e As EventArgs) Handles btnchangesystemid.Click
        If txtoldkey.Text = "" Then Exit Sub
        Dim conn As New SqlConnection
        conn.ConnectionString = constring
        ' The connection is opened here, before the Try, so an empty constring raises its error
        ' outside the Catch below.
        conn.Open()

        Dim trans As SqlTransaction
        trans = conn.BeginTransaction()


        Dim da As New SqlDataAdapter
        Dim da1 As New SqlDataAdapter

        Dim query As String
        Dim ds As New DataTable
        Dim Todaydate As DateTime
        Dim defaultvalidity As String
        Todaydate = DateTime.Now()
        defaultvalidity = "1900/01/01"
        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()
        Dim cid As String
        Dim newactivationcode As String
        Try


            newactivationcode = RijndaelSimple.Encrypt("/" + "1900-01-01" + "/" + strHddno)
            query = "SELECT * from tblclient where keyid=@keyid"
            da.SelectCommand = New SqlCommand(query, conn, trans)
            da.SelectCommand.Parameters.AddWithValue("@keyid", txtoldkey.Text)
            da.Fill(ds)
            If ds.Rows.Count <> 0 Then
                cid = ds.Rows(0)("cid").ToString
            Else
                ' Nothing has been written yet, but the transaction is still rolled back and the
                ' connection closed before returning.
                trans.Rollback()
                conn.Close()
                MsgBox("Key Not Available.")
                Exit Sub
            End If


            ' [macid]<>@macid leaves any row already registered to this disk unchanged.
            query = "update [tblkey] set [current_status]='0' where [uniqe_id]=@uniqe_id and [macid]<>@macid"
            da.UpdateCommand = New SqlCommand(query, conn, trans)
            da.UpdateCommand.Parameters.AddWithValue("@uniqe_id", txtoldkey.Text)
            da.UpdateCommand.Parameters.AddWithValue("@macid", strHddno)
            da.UpdateCommand.ExecuteNonQuery()


            query = "insert into tblkey ([cid],[macid],[current_status],[start],[validity],[next_verify],[uniqe_id],[ftp],[payment],[remarks],[actcode])"
            ' getdate() fills start, validity and next_verify with the server's current time.
            query = query + " values(@cid,@macid,0,getdate(),getdate(),getdate(),@uniqe_id,'','','','')"
            da1.InsertCommand = New SqlCommand(query, conn, trans)
            da1.InsertCommand.Parameters.AddWithValue("@cid", cid)
            da1.InsertCommand.Parameters.AddWithValue("@macid", strHddno)
            da1.InsertCommand.Parameters.AddWithValue("@uniqe_id", txtoldkey.Text)
            da1.InsertCommand.ExecuteNonQuery()

            trans.Commit()
            conn.Close()
            MsgBox("Request sent successfully, You will receive activation key shortly.", MsgBoxStyle.Information)
        Catch ex As Exception
            trans.Rollback()
            If conn.State = ConnectionState.Open Then conn.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Registers a new client and requests a key in one SqlClient transaction: it inserts a
    ''' tblclient row with a generated keyid, takes its new cid, and inserts a status-0 tblkey row
    ''' for this disk that points to that cid and keyid.
    ''' </summary>
    Private Sub btnnewregistration_Click(sender As Object, e As EventArgs) Handles btnnewregistration.Click

        Dim conn As New SqlConnection
        conn.ConnectionString = constring
        conn.Open()

        Dim trans As SqlTransaction
        trans = conn.BeginTransaction()


        Dim da As New SqlDataAdapter
        Dim da1 As New SqlDataAdapter

        Dim query As String
        Dim ds As New DataTable
        Dim Todaydate As DateTime
        Dim defaultvalidity As String
        Todaydate = DateTime.Now()
        defaultvalidity = "1900/01/01"
        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()
        Dim cid As String
        Dim newactivationcode As String
        Try


            newactivationcode = RijndaelSimple.Encrypt("/" + "1900-01-01" + "/" + strHddno)
            ' SUBSTRING with start 0 and length 14 returns the first 13 characters of the GUID
            ' text, which is the 8 hex digits, a hyphen and the next 4 hex digits, for example
            ' "1a2b3c4d-5e6f".
            query = "insert into tblclient ([regdate],[firm],[adress],[cp],[mob],[keyid],[remarks],[email]) values (getdate(),@firm,@adress,@cp,@mob,(SELECT SUBSTRING(CONVERT(VARCHAR(255), NEWID()),0,14)),'',@email)"
            query = query + " select scope_identity()"
            da1.InsertCommand = New SqlCommand(query, conn, trans)
            da1.InsertCommand.Parameters.AddWithValue("@firm", txtname.Text)
            da1.InsertCommand.Parameters.AddWithValue("@adress", txtadds.Text)
            da1.InsertCommand.Parameters.AddWithValue("@cp", txtcontact.Text)
            da1.InsertCommand.Parameters.AddWithValue("@mob", txtno.Text)
            da1.InsertCommand.Parameters.AddWithValue("@email", txtgmail.Text)
            ' ExecuteScalar returns the first column of the first row the batch yields, which is
            ' the identity from scope_identity(); ToString turns it into the cid text.
            Dim identity = da1.InsertCommand.ExecuteScalar()
            cid = identity.ToString

            query = "insert into tblkey ([cid],[macid],[current_status],[start],[validity],[next_verify],[actcode],[uniqe_id],[ftp],[payment],[remarks])"
            ' The key is taken from the tblclient row with the highest cid, which the subquery
            ' takes to be the row just inserted in this transaction.
            query = query + " values(@cid,@macid,0,getdate(),getdate(),getdate(),'',(SELECT TOP 1 [keyid] FROM tblclient order by cid desc),'','','')"
            da1.InsertCommand = New SqlCommand(query, conn, trans)
            da1.InsertCommand.Parameters.AddWithValue("@cid", cid)
            da1.InsertCommand.Parameters.AddWithValue("@macid", strHddno)
            da1.InsertCommand.ExecuteNonQuery()

            trans.Commit()
            conn.Close()
            MsgBox("Request sent successfully, You will receive activation key shortly.", MsgBoxStyle.Information)
        Catch ex As Exception
            trans.Rollback()
            If conn.State = ConnectionState.Open Then conn.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try

    End Sub


    ''' <summary>
    ''' Stores the three pasted values exactly as typed, with no check; they must already be in the
    ''' encrypted form the online handlers produce.
    ''' </summary>
    Private Sub btnofflineactivate_Click(sender As Object, e As EventArgs) Handles btnofflineactivate.Click
        My.Settings.ackey = txtofflineac.Text
        My.Settings.verifydate = txtofflinenvd.Text
        My.Settings.keyid = txtofflinekey.Text

        My.Settings.Save()
        MsgBox("Activation successful.", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Inserts a status-0 tblkey row for this disk and the key in txtoldkey, then looks up the
    ''' owning client, inside one SQLite transaction.
    ''' </summary>
    Private Sub PP_regtrail()
        If txtoldkey.Text = "" Then Exit Sub
        Dim conn As New SQLiteConnection
        conn.ConnectionString = constring
        conn.Open()

        Dim trans As SQLiteTransaction
        trans = conn.BeginTransaction()


        Dim da As New SQLiteDataAdapter
        Dim da1 As New SQLiteDataAdapter

        Dim query As String
        Dim ds As New DataTable
        Dim Todaydate As DateTime
        Dim defaultvalidity As String
        Todaydate = DateTime.Now()
        defaultvalidity = "1900/01/01"
        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()
        Dim cid As String
        Dim newactivationcode As String
        Try


            newactivationcode = RijndaelSimple.Encrypt("/" + "1900-01-01" + "/" + strHddno)


            query = "insert into tblkey ([cid],[macid],[current_status],[start],[validity],[next_verify],[uniqe_id],[ftp],[payment],[remarks],[actcode])"
            query = query + " values(@cid,@macid,0,getdate(),getdate(),getdate(),@uniqe_id,'','','','')"
            da1.InsertCommand = New SQLiteCommand(query, conn, trans)
            ' cid is still Nothing when this runs, so If(cid, "") binds an empty string; the
            ' lookup that fills cid comes after the insert.
            da1.InsertCommand.Parameters.AddWithValue("@cid", If(cid, ""))
            da1.InsertCommand.Parameters.AddWithValue("@macid", strHddno)
            da1.InsertCommand.Parameters.AddWithValue("@uniqe_id", txtoldkey.Text)
            da1.InsertCommand.ExecuteNonQuery()

            query = "SELECT * from tblclient where keyid=@keyid"
            da.SelectCommand = New SQLiteCommand(query, conn, trans)
            da.SelectCommand.Parameters.AddWithValue("@keyid", txtoldkey.Text)
            da.Fill(ds)
            If ds.Rows.Count <> 0 Then
                cid = ds.Rows(0)("cid").ToString
            Else


            End If

            trans.Commit()
            conn.Close()
            MsgBox("Request sent successfully, You will receive activation key shortly.", MsgBoxStyle.Information)
        Catch ex As Exception
            trans.Rollback()
            If conn.State = ConnectionState.Open Then conn.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Sends a trial request to tblrequest1 for this disk with a validity four days ahead and a
    ''' 13-character generated value as payment; no settings are changed, so activation is a
    ''' separate step.
    ''' </summary>
    Private Sub btntrailreg_Click(sender As Object, e As EventArgs)

        Dim con As New SQLiteConnection
        Dim da As New SQLiteDataAdapter

        Dim query As String
        Dim currentdate As String

        Dim a As DateTime = DateTime.Now
        currentdate = a.Month.ToString() + "/" + a.Day.ToString() + "/" + a.Year.ToString()

        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()
        Try
            con.ConnectionString = constring
            con.Open()

            ' getdate()+4 adds four days to the current datetime, and the SUBSTRING expression
            ' yields 13 GUID characters, as in btnnewregistration_Click.
            query = "insert into tblrequest1 ([edate],[firm],[adress],[cp],[mob],[macid],[validity],[accode],[payment],[anydesk],[remarks],[skey],[current_status],[ftp]) values (getdate(),@firm,@adress,@cp,@mob,@macid,(getdate()+4),'',(SELECT SUBSTRING(CONVERT(VARCHAR(255), NEWID()),0,14)),'','','','','')"
            da.InsertCommand = New SQLiteCommand(query, con)
            da.InsertCommand.Parameters.AddWithValue("@firm", txtname.Text)
            da.InsertCommand.Parameters.AddWithValue("@adress", txtadds.Text)
            da.InsertCommand.Parameters.AddWithValue("@cp", txtcontact.Text)
            da.InsertCommand.Parameters.AddWithValue("@mob", txtno.Text)
            da.InsertCommand.Parameters.AddWithValue("@macid", strHddno)
            da.InsertCommand.ExecuteNonQuery()
            con.Close()
            MsgBox("Request sent successfully, Press 'Activate' button after few munites.")

        Catch ex As Exception
            If con.State = ConnectionState.Open Then con.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try
    End Sub

    Private Sub btntrailactivate_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' Hides the online activation group that LinkLabel1 reveals.
        gbactivation.Visible = False
    End Sub


    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        ' Hides the offline group that LinkLabel8 reveals.
        gboffline.Visible = False
    End Sub

    ''' <summary>
    ''' Downloads the remote configuration text, decrypts it and splits it on "|"; fields 0, 1 and 2
    ''' become database, user and password, and the server comes from cmbserver.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim serverPath As String
        Dim Invoice_Filename As String
        Dim myHttpWebRequest As System.Net.WebRequest
        Dim myHttpWebResponse As System.Net.WebResponse
        Dim a As String
        Dim Seperator() As String = {"|"}
        Dim ArrayData() As String


        Try

            serverPath = "http://licence.example/dataconfig.txt" 'Url of file
            Invoice_Filename = ""
            myHttpWebRequest = System.Net.WebRequest.Create(serverPath)
            myHttpWebResponse = myHttpWebRequest.GetResponse()
            Using sr As New System.IO.StreamReader(myHttpWebResponse.GetResponseStream())
                Invoice_Filename = sr.ReadToEnd()
                sr.Close()
            End Using
            a = RijndaelSimple.Decrypt(Invoice_Filename)
            ArrayData = a.Split(Seperator, StringSplitOptions.None)

            ' For example, decrypted text "db|u|p" gives Server='<cmbserver
            ' text>';Database='db';uid='u';pwd='p'. Fewer than three fields throws
            ' IndexOutOfRange, which the Catch reports, and constring keeps its old value.
            constring = "Server='" & cmbserver.Text & "';Database='" & ArrayData(0) & "';uid='" & ArrayData(1) & "';pwd='" & ArrayData(2) & "'"
            ' Activation controls are shown only after constring has been built.
            gbactivation.Visible = True
        Catch ex As Exception
            MsgBox("Connection Problem. Try Again")
            Exit Sub
        End Try
    End Sub

    Private Sub LinkLabel8_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        gboffline.Visible = True
    End Sub
    'Terms of Use
    Private Sub LinkLabel9_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        NavigateWebURL("https://vendor.example/terms-of-use/")
    End Sub
    ''' <summary>
    ''' Any browser value other than "default" is started with the URL as its argument; otherwise
    ''' the URL is handed to the shell, which opens it in the default browser.
    ''' </summary>
    Private Sub NavigateWebURL(URL As String, Optional ByVal browser As String = "default")
        If browser <> "default" Then
            ' Specific browser requested
            Try
                Process.Start(browser, URL)
            Catch ex As Exception
                ' Just open default browser if specified browser not available
                Process.Start(URL)
            End Try
        Else
            Process.Start(URL)
        End If
    End Sub
    Private Sub LinkLabel3_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        NavigateWebURL("https://youtu.be/hXiPshHn9Pw?si=EBF4WbzAPcMwmdb-")
    End Sub

    ''' <summary>
    ''' Creates a three-day trial in one round trip: the batch inserts a tblrequest1 row for this
    ''' disk and then selects that disk's requests, newest first, and the newest row's validity and
    ''' payment become the stored licence.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim Con As New SqlConnection
        Dim da As SqlDataAdapter
        Dim Todaydate As DateTime
        Dim validity As String
        Dim currentdate As String
        Dim disk As ManagementObject
        Dim strHddno As String
        Dim a As DateTime = DateTime.Now
        currentdate = a.Month.ToString() + "/" + a.Day.ToString() + "/" + a.Year.ToString()

        disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()

        Dim adp As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim ds As DataSet

        Dim dttable As DataTable

        dttable = New DataTable

        da = New SqlDataAdapter()
        cmd = New SqlCommand()
        ds = New DataSet()
        Try

            Con.ConnectionString = constring
            Con.Open()
            cmd.Connection = Con
            cmd.CommandType = CommandType.Text


            ' Fill reads the first result set the batch returns; the insert returns none, so the
            ' select's rows fill dttable.
            cmd.CommandText = "insert into tblrequest1 ([edate],[firm],[adress],[cp],[mob],[macid],[validity],[accode],[payment],[anydesk],[remarks],[skey],[current_status],[ftp]) values (getdate(),@firm,@adress,@cp,@mob,@macid,(getdate()+3),'',(SELECT SUBSTRING(CONVERT(VARCHAR(255), NEWID()),0,14)),'','','','',''); select validity,payment from tblrequest1 where macid=@macid order by rid desc"
            cmd.Parameters.AddWithValue("@firm", txtname.Text)
            cmd.Parameters.AddWithValue("@adress", txtadds.Text)
            cmd.Parameters.AddWithValue("@cp", txtcontact.Text)
            cmd.Parameters.AddWithValue("@mob", txtno.Text)
            cmd.Parameters.AddWithValue("@macid", strHddno)

            adp = New SqlDataAdapter(cmd)
            adp.Fill(dttable)
            If dttable.Rows.Count <> 0 Then
                Todaydate = dttable.Rows(0)("validity").ToString

                validity = Todaydate.ToString("yyyy-MM-dd")
                ' The trailing "/" makes the code split into four fields: "1", the validity date,
                ' the serial, and an empty last field.
                My.Settings.ackey = RijndaelSimple.Encrypt("1/" + validity + "/" + strHddno + "/")
                txtfooter.Text = My.Settings.ackey


                My.Settings.verifydate = RijndaelSimple.Encrypt(strHddno + "/" + validity)
                My.Settings.keyid = dttable.Rows(0)("payment").ToString
                My.Settings.Save()
            Else
                ' With no row the stored code is cleared and verifydate holds only today's date;
                ' the success message below is still shown.
                My.Settings.ackey = ""
                Dim Todaydate1 As DateTime
                Dim todatestring1 As String
                Todaydate1 = DateTime.Now()
                todatestring1 = Todaydate1.ToString("yyyy-MM-dd")
                My.Settings.verifydate = RijndaelSimple.Encrypt(todatestring1)
                My.Settings.Save()
            End If
            Con.Close()

            MsgBox("Activation successful.", MsgBoxStyle.Information)
        Catch ex As Exception

            MsgBox("ERROR..", vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Refreshes the licence from the newest tblrequest1 row for this disk without inserting
    ''' anything; settings are built exactly as in Button4_Click, and an empty result clears ackey.
    ''' </summary>
    Private Sub LinkLabel10_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Dim Con As New SQLiteConnection
        Dim da As New SQLiteDataAdapter
        Dim dt As New DataTable
        Dim query As String
        Dim currentdate As String
        Dim a As DateTime = DateTime.Now
        currentdate = a.Month.ToString() + "/" + a.Day.ToString() + "/" + a.Year.ToString()

        Dim Todaydate As DateTime
        Dim validity As String

        Dim disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        Dim strHddno As String
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()

        Try

            Con.ConnectionString = constring
            Con.Open()

            query = "select validity,payment from tblrequest1 where macid=@macid order by rid desc"
            da.SelectCommand = New SQLiteCommand(query, Con)
            da.SelectCommand.Parameters.AddWithValue("@macid", strHddno)
            da.Fill(dt)
            If dt.Rows.Count <> 0 Then
                Todaydate = dt.Rows(0)("validity").ToString
                validity = Todaydate.ToString("yyyy-MM-dd")


                My.Settings.ackey = RijndaelSimple.Encrypt("1/" + validity + "/" + strHddno + "/")
                txtfooter.Text = My.Settings.ackey

                My.Settings.verifydate = RijndaelSimple.Encrypt(strHddno + "/" + validity)
                My.Settings.keyid = dt.Rows(0)("payment").ToString
                My.Settings.Save()


            Else
                My.Settings.ackey = ""
                Dim Todaydate1 As DateTime
                Dim todatestring1 As String
                Todaydate1 = DateTime.Now()
                todatestring1 = Todaydate1.ToString("yyyy-MM-dd")
                My.Settings.verifydate = RijndaelSimple.Encrypt(todatestring1)
                My.Settings.Save()
            End If

            Con.Close()
            MsgBox("Activation successful.", MsgBoxStyle.Information)
        Catch ex As Exception

            If Con.State = ConnectionState.Open Then Con.Close()
            MsgBox("Error - check your internet connection & try again.", vbCritical)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the LinkLabel1 configuration load and the trial request of Button4_Click in one click,
    ''' with a four-day validity, and closes the form on success.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
        Dim serverPath As String
        Dim Invoice_Filename As String
        Dim myHttpWebRequest As System.Net.WebRequest
        Dim myHttpWebResponse As System.Net.WebResponse
        Dim a As String
        Dim Seperator() As String = {"|"}
        Dim ArrayData() As String


        Try

            serverPath = "http://licence.example/dataconfig.txt" 'Url of file
            Invoice_Filename = ""
            myHttpWebRequest = System.Net.WebRequest.Create(serverPath)
            myHttpWebResponse = myHttpWebRequest.GetResponse()
            Using sr As New System.IO.StreamReader(myHttpWebResponse.GetResponseStream())

                Invoice_Filename = sr.ReadToEnd()
                sr.Close()
            End Using


            a = RijndaelSimple.Decrypt(Invoice_Filename)
            ArrayData = a.Split(Seperator, StringSplitOptions.None)

            constring = "Server='" & cmbserver.Text & "';Database='" & ArrayData(0) & "';uid='" & ArrayData(1) & "';pwd='" & ArrayData(2) & "'" '=====initialise variable
        Catch ex As Exception
            ' The method continues after this message, so the request below uses whatever
            ' constring already held.
            MsgBox("Connection Problem. Try Again")
        End Try


        Dim Con As New SqlConnection
        Dim da As SqlDataAdapter
        Dim Todaydate As DateTime
        Dim validity As String
        Dim currentdate As String
        Dim disk As ManagementObject
        Dim strHddno As String
        Dim b As DateTime = DateTime.Now
        currentdate = b.Month.ToString() + "/" + b.Day.ToString() + "/" + b.Year.ToString()

        disk = New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        disk.Get()
        strHddno = disk("VolumeSerialNumber").ToString()

        Dim adp As SqlDataAdapter
        Dim cmd As SqlCommand
        Dim ds As DataSet

        Dim dttable As DataTable

        dttable = New DataTable

        da = New SqlDataAdapter()
        cmd = New SqlCommand()
        ds = New DataSet()
        Try

            Con.ConnectionString = constring
            Con.Open()
            cmd.Connection = Con
            cmd.CommandType = CommandType.Text


            cmd.CommandText = "insert into tblrequest1 ([edate],[firm],[adress],[cp],[mob],[macid],[validity],[accode],[payment],[anydesk],[remarks],[skey],[current_status],[ftp]) values (getdate(),@firm,@adress,@cp,@mob,@macid,(getdate()+4),'',(SELECT SUBSTRING(CONVERT(VARCHAR(255), NEWID()),0,14)),'','','','',''); select validity,payment from tblrequest1 where macid=@macid order by rid desc"
            cmd.Parameters.AddWithValue("@firm", txtname.Text)
            cmd.Parameters.AddWithValue("@adress", txtadds.Text)
            cmd.Parameters.AddWithValue("@cp", txtcontact.Text)
            cmd.Parameters.AddWithValue("@mob", txtno.Text)
            cmd.Parameters.AddWithValue("@macid", strHddno)

            adp = New SqlDataAdapter(cmd)
            adp.Fill(dttable)
            ' An empty result leaves all three settings unchanged, unlike Button4_Click, which
            ' clears ackey.
            If dttable.Rows.Count = 0 Then
            Else
                Todaydate = dttable.Rows(0)("validity").ToString

                validity = Todaydate.ToString("yyyy-MM-dd")
                My.Settings.ackey = RijndaelSimple.Encrypt("1/" + validity + "/" + strHddno + "/")
                txtfooter.Text = My.Settings.ackey


                My.Settings.verifydate = RijndaelSimple.Encrypt(strHddno + "/" + validity)
                My.Settings.keyid = dttable.Rows(0)("payment").ToString
                My.Settings.Save()
            End If
            Con.Close()

            MsgBox("Activation successful.", MsgBoxStyle.Information)
            ' Reached only when the whole request succeeded; errors keep the form open.
            Me.Close()
        Catch ex As Exception

            MsgBox("ERROR..", vbCritical)
        End Try

    End Sub
End Class
