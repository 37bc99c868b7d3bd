Option Compare Text

Imports System.Data.SQLite
Imports System.Windows.Forms
Imports System.Data.Common
Imports System.Runtime.InteropServices
Imports System.Reflection
Imports System.Collections.Generic
Imports System.Security.Cryptography
Imports System.Management

''' <summary>
''' Holds the application's single shared SQLite connection and the helper routines the forms use to
''' read, write and number records through it. PP_Create_Connection must run before anything that
''' calls ExecuteNonQuery or ExecuteScalar, because those methods use con as it stands and never
''' open it. The adapter-based reads open and close it on their own when it is closed. Many helpers
''' splice table, column and condition text into the SQL and bind only the searched value as a
''' parameter. GF_Validate_Values, PP_Validate_Unique and GF_Greater_Date return their result and
''' also leave it in g_validate, and the Paramtable routines keep running numbers per counter and
''' document, with overloads that join a caller's transaction.
''' </summary>
Module GlobalValues
    'SQLite Database Connection Object
    Public con As New SQLiteConnection()
    ''' <summary>
    ''' Folder of the running executable. When the server setting is empty, both
    ''' PP_Create_Connection and PP_Autobackup use labdb.db in this folder as the database file.
    ''' </summary>
    Private appPath As String = My.Application.Info.DirectoryPath
    ''CR Report labeling
    Public AddressStr As String, BankDetailStr As String()
    Public AddressStrIndex, BankStrIndex As Integer
    Public NewAdd As String
    Public g_EditedForm As Form

    ''' <summary>
    ''' Shared result flag that GF_Validate_Values, PP_Validate_Unique and GF_Greater_Date overwrite
    ''' on every call, so read it right after the call that set it.
    ''' </summary>
    Public g_validate As Boolean
    Public g_sql, g_SelectedCode As String
    Public cMsg As String
    Public frmname As Form 'to make compact property for form width and lenth
    Public gofromMdi As String
    Public g_pno As String
    Public g_parameter As String
    Public Editbool As Boolean
    Public GodownCode As String
    Public rform As String
    Public utype As String
    Public pic_pno As String
    Public currentdate As String
    Public passYN As Boolean
    Public prevpass As Boolean
    Public gMenuItem As String
    Public createnSite, createnitem, unsaveddataform As Boolean
    ''' <summary>
    ''' UniqueValue goes into the message PP_Save returns when an insert breaks a UNIQUE constraint,
    ''' so set it to the entered value before calling PP_Save.
    ''' </summary>
    Public UniqueValue, Uid, Pwd As String
    Public textctrl As ComboBox
    Public valuecntrl As TextBox
    Public newtext As String
    Public newvalue As String
    Public newtext2 As String

    ''Create and Connect SQLITE Database
    Public Sub PP_Create_Connection()
        ' Reads the database path from settings, falling back to labdb.db beside the executable,
        ' and opens the shared connection. Failures are only shown in a message box and never
        ' rethrown, so the caller cannot tell from the call whether con is open; later commands
        ' that need an open connection fail instead.
        Try
            ''If Database value is blank set to default
            Dim servr As String
            If My.Settings.server = "" Then servr = appPath & "\labdb.db" Else servr = My.Settings.server
            ' Data Source takes the file path and Version=3 selects the SQLite 3 format.
            con.ConnectionString = "Data Source=" & servr & ";Version=3;"
            con.Open()

        Catch ex As SQLiteException
            ' These three SQLite error codes get the connection-check message; any other SQLite
            ' error gets the generic one.
            If ex.ErrorCode = -1 OrElse ex.ErrorCode = 2 OrElse ex.ErrorCode = 53 Then
                MessageBox.Show("Check Database Connection.")
            Else
                MessageBox.Show("General SQL Error Message")
            End If

        Catch ex As Exception
            ' Err.Description is filled from the caught exception, so the message carries its
            ' text.
            MsgBox("General Database Error" + Err.Description + "", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''Validation Function used to
    ''validate the values as
    'Parameters: 
    '      validate_val: This value to validate
    '      validate_Type: Validation type 
    '           1.NB  -Non Blank 
    '           2.NZ - Non zero
    '           3.DT - Dtata Type  
    '           4.SE - Select
    '           5.GZ - Greater than zero
    'Returns:
    '      Boolean : True/False

    Public Function GF_Validate_Values(ByVal validate_val As String, ByVal validate_Type As String) As Boolean
        ' Starts False so an unrecognised validate_Type returns False. Option Compare Text makes
        ' the Case labels match without regard to case, so "nb" behaves like "NB".
        g_validate = False


        Select Case validate_Type

            'Non Blank 

            Case "NB"

                If Trim(validate_val) <> "" Then
                    g_validate = True
                Else
                    g_validate = False
                End If

            Case "SE"

                ' Rejects blank input and the "--Select--" placeholder after trimming spaces;
                ' under Option Compare Text a differently cased placeholder is rejected too.
                If Trim(validate_val) <> "" And Trim(validate_val) <> "--Select--" Then
                    g_validate = True
                Else
                    g_validate = False
                End If

                'Non Zero

            Case "NZ"

                ' Val reads only the leading number, so "12abc" gives 12 and passes, while "abc"
                ' or an empty string gives 0 and fails.
                If Val(validate_val) <> 0 Then
                    g_validate = True
                Else
                    g_validate = False
                End If

            Case "GZ"
                ' Strictly positive: "0.5" passes, "0" and "-3" fail, with the same leading-number
                ' parsing as NZ.
                If Val(validate_val) > 0 Then

                    g_validate = True
                Else
                    g_validate = False
                End If

            Case "DT"
                ' IsDate parses with the current culture, so whether a day-month string counts as
                ' a date depends on the machine's regional settings.
                If IsDate(validate_val) Then
                    g_validate = True
                Else
                    g_validate = False
                End If

        End Select

        Return g_validate
    End Function


    ''' <summary>
    ''' Returns True when no row in tabNam has tabCol equal to tabVal, meaning the value is still
    ''' free. Table and column are spliced into the SQL text; only the value is bound, with Nothing
    ''' sent as an empty string. The adapter opens and closes con itself if it is closed.
    ''' </summary>
    Public Function PP_Validate_Unique(ByVal tabNam As String, ByVal tabCol As String, ByVal tabVal As String) As Boolean
        Dim dap As New SQLiteDataAdapter
        Dim ds As New DataSet
        Dim str As String


        g_validate = False
        'Chcek duplicate code
        str = "select " & tabCol & "  " & _
                "From " & tabNam & " " & _
                "Where " & tabCol & "=@val"
        dap.SelectCommand = New SQLiteCommand(str, con)
        dap.SelectCommand.Parameters.AddWithValue("@val", If(tabVal, ""))

        dap.Fill(ds)
        If ds.Tables(0).Rows.Count = 0 Then
            g_validate = True
        Else
            g_validate = False
        End If
        Return g_validate
    End Function
    ''' <summary>
    ''' Compares the two arguments as strings, not as dates, and case-insensitively under Option
    ''' Compare Text. The result follows date order only when both use a format whose characters
    ''' sort like dates, such as yyyy-MM-dd; with dd-MM strings the day is compared first, so a
    ''' later day in an earlier month counts as greater.
    ''' </summary>
    Public Function GF_Greater_Date(ByVal Dtpval As String, ByVal DtpChk_val As String)
        g_validate = False
        If Dtpval > DtpChk_val Then

            g_validate = True
        Else
            g_validate = False
        End If
        Return g_validate
    End Function

    ''Generic Function to get Value 
    ''of Specific field using condition
    ''Parameters:
    '''    sTable: Table From which value obtained 
    '''    SearchInField: Field which value given to obtain required value
    '''    SearchValue:   Paired Value to obtain required value in Search Field
    '''    GetField:  Field whose value to obtained
    ''Return :
    '''    String Value Of Required Value

    Public Function GF_Get_Value_One(ByVal sTable As String, ByVal SearchInField As String, ByVal SearchValue As String, ByVal GetField As String) As String
        ' Returns GetField from the first row where SearchInField equals SearchValue, or an empty
        ' string when nothing matches or the value is NULL. GetField is used both in the SELECT
        ' list and as the column name to read back, so it has to be a plain column name that the
        ' result keeps.
        Dim sq As SQLiteDataAdapter

        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        GF_Get_Value_One = ""
        sq.SelectCommand = New SQLiteCommand("Select " & GetField & " from " + sTable + " where " & SearchInField & "=@val", con)
        sq.SelectCommand.Parameters.AddWithValue("@val", If(SearchValue, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            GF_Get_Value_One = ds.Tables(0).Rows(0)(GetField).ToString
        End If

        Return GF_Get_Value_One
    End Function

    ''Next code number: max value of the field plus one
    Public Function PP_GetCode(ByVal Sfield As String, ByVal sTable As String) As String
        ' An aggregate MAX yields one row, so the count check passes even on an empty table. There
        ' the value is NULL, ToString gives "", Val gives 0 and the code is "1"; with a maximum of
        ' 41 the result is "42". Val reads only a leading number, so a column holding text such as
        ' "A12" also yields 1.
        Dim sq As SQLiteDataAdapter

        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        PP_GetCode = ""
        sq.SelectCommand = New SQLiteCommand("Select max (" & Sfield & ")  from " & sTable & "", con)
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count > 0 Then
            PP_GetCode = Val(ds.Tables(0).Rows(0)(0).ToString) + 1
        End If

        Return PP_GetCode
    End Function

    ''' <summary>
    ''' Runs the full statement in str directly on con, which must already be open; the adapter only
    ''' holds the command and nothing is filled. Errors become the returned text instead of being
    ''' thrown, so callers tell success from failure only by the message, and a UNIQUE constraint
    ''' failure is replaced with a message naming UniqueValue.
    ''' </summary>
    Public Function PP_Save(ByVal str As String) As String
        Dim msg As String
        Dim sq As SQLiteDataAdapter
        sq = New SQLiteDataAdapter
        Try
            sq.InsertCommand = New SQLiteCommand(str, con)
            sq.InsertCommand.ExecuteNonQuery()
            msg = "Your Data Saved Successfully"
        Catch ex As Exception
            msg = Err.Description
            If InStr(ex.Message, "UNIQUE constraint failed") > 0 Then msg = "Sorry,Entered " + UniqueValue + " is always exist ! please change the value and try again.."
        End Try
        Return msg
    End Function

    ''' <summary>
    ''' Same pattern as PP_Save: runs str on the open connection and returns either the success text
    ''' or the exception's own message, throwing nothing to the caller.
    ''' </summary>
    Public Function PP_Update(ByVal str As String) As String
        Dim msg As String
        Dim sq As SQLiteDataAdapter
        sq = New SQLiteDataAdapter
        Try
            sq.UpdateCommand = New SQLiteCommand(str, con)
            sq.UpdateCommand.ExecuteNonQuery()
            msg = "Your Data Saved Successfully"
        Catch ex As Exception
            msg = ex.Message
        End Try
        Return msg
    End Function

    ''' <summary>
    ''' Same pattern for deletes; a statement that matches no row still returns the success text,
    ''' because the affected-row count is not checked.
    ''' </summary>
    Public Function PP_Delete(ByVal str As String) As String
        Dim msg As String
        Dim sq As SQLiteDataAdapter
        sq = New SQLiteDataAdapter
        Try
            sq.DeleteCommand = New SQLiteCommand(str, con)
            sq.DeleteCommand.ExecuteNonQuery()
            msg = "Your Data Deleted Successfully"
        Catch ex As Exception
            msg = ex.Message
        End Try
        Return msg
    End Function


    ''Generic Sub Procedure write value in 
    ' listbox, Combobox, ListView Control from table.
    'Parameters:
    '    cmb: Combo Object, 
    '    str: Connection String
    '    display: Display Field of Combobox
    '    value: value field of combobox

    Public Sub PP_FillCombo(ByVal cmb As ComboBox, ByVal str As String, ByVal display As String, ByVal value As String)
        ' str is the SELECT statement run on con; its first table is bound to cmb with display and
        ' value as column names. When the query returns no rows the combo keeps whatever
        ' DataSource it had. Text is cleared after binding so the row that binding selects is not
        ' left showing.
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter

        sq.SelectCommand = New SQLiteCommand(str, con)
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            cmb.DataSource = ds.Tables(0)
            cmb.DisplayMember = display
            cmb.ValueMember = value
            cmb.Text = ""
            cmb.Text = ""

        End If

    End Sub
    ''Generic Sub Procedure used to write value
    ' in datagridview control from table.
    'Parameters:
    'DataGridView1 : DataGridView Object
    'str: Connection String

    Public Sub PP_FillGrid(ByVal DataGridView1 As DataGridView, ByVal str As String)
        ' Binds the first result table of the SELECT in str to the grid. An empty result gets one
        ' blank row added to the local table only, not the database, so the grid still shows its
        ' columns with a single empty row.
        Dim ds As New DataSet
        Dim sq As SQLiteDataAdapter
        sq = New SQLiteDataAdapter
        sq.SelectCommand = New SQLiteCommand(str, con)
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            DataGridView1.DataSource = ds.Tables(0)
        Else
            ds.Tables(0).Rows.Add(ds.Tables(0).NewRow())
            DataGridView1.DataSource = ds.Tables(0)
        End If

    End Sub
    ''DataGridView Column Width Auto Size
    Public Sub PP_DGVAutoResize_Global(ByVal dgv As DataGridView)
        ' Sizes every column to its current content once, then AllCells mode keeps resizing them
        ' as the rows change.
        dgv.AutoResizeColumns()
        dgv.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
    End Sub
    ''Auto Suggestion for Textbox
    Public Sub PP_Textboxsuggest(ByVal txtbox As TextBox, ByVal tvalue As String, ByVal tname As String)


        ' Loads the distinct values of column tvalue from table tname into the text box's own
        ' autocomplete list and turns on suggest-and-append completion. Each row is read back by
        ' the name tvalue, so it must be a plain column name; NULL values become empty entries.
        Dim cmd As SQLiteCommand
        Dim source As AutoCompleteStringCollection
        Dim adapterRoll As SQLiteDataAdapter
        Dim rwcnt_SUG As Integer


        cmd = New SQLiteCommand("Select distinct " & tvalue & " from " & tname & "", con)

        'creating new dataset
        Dim dset As New DataSet()
        adapterRoll = New SQLiteDataAdapter(cmd)
        adapterRoll.Fill(dset)


        source = New AutoCompleteStringCollection()

        For rwcnt_SUG = 0 To dset.Tables(0).Rows.Count - 1
            source.Add(dset.Tables(0).Rows(rwcnt_SUG)(tvalue).ToString())

        Next

        'setting the datasource for autocomleting textbox 
        txtbox.AutoCompleteSource = AutoCompleteSource.CustomSource
        txtbox.AutoCompleteCustomSource = source
        txtbox.AutoCompleteMode = AutoCompleteMode.SuggestAppend


    End Sub

    ''Code generation function
    ''Parameters: 
    '''     s: Initial String
    '''     col: Field Whose max number value to
    ' that field have earlier
    '''     tblL Table name from which max 
    '''      number value in col to be obtain
    ''Return :
    ''        String : 
    Public Function PP_codeGenerate(ByVal s As String, ByVal col As String, ByVal tbl As String) As String

        ' Builds a code from the prefix s and one more than the largest value in col of tbl. With
        ' s "LAB" and a maximum of 7 the result is "LAB8"; an empty table gives NULL, Val gives 0,
        ' and the result is "LAB1". col must hold numbers, because Val of a value such as "LAB7"
        ' is 0.
        Dim a As Integer
        Dim str As String
        Dim da As SQLiteDataAdapter
        Dim ds As New DataSet
        da = New SQLiteDataAdapter
        str = "select max(" & col & ") from " & tbl
        da.SelectCommand = New SQLiteCommand(str, con)
        ds = New DataSet
        da.Fill(ds)
        a = Val(ds.Tables(0).Rows(0)(0).ToString)
        a = a + 1
        str = s & a
        Return str

    End Function

    ''Validation on Combobox 
    ''Parameters: 
    '''     cmb:  ComboBox Object. 
    '''     

    Public Sub PP_ValidComboValue(ByVal cmb As ComboBox)
        ' Accepts the typed text only if some item starts with it. FindString matches prefixes
        ' without regard to case, so typing "ab" over items "Abc" and "Abd" selects "Abc". Blank
        ' text and the placeholder are left alone; on no match the user is told, focus returns and
        ' the list drops open, with the text kept.
        Dim Indexval As Integer

        If cmb.Text <> "" And cmb.Text <> "--Select--" Then

            Indexval = cmb.FindString(cmb.Text)
            If Indexval < 0 Then

                MsgBox("Please Select Only Avilable Value From The List.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                cmb.Focus()
                cmb.DroppedDown = True
                Exit Sub
            Else
                cmb.SelectedIndex = cmb.FindString(cmb.Text)
            End If
        End If

    End Sub

    ''Generic Sub Procedure to Blank all the field 
    ''in the Related Sub Procedure Using For Each 
    ''Loop Calling with form Name, Focus Object and
    'Parameters:
    '      myctrl: Form objects whose all field to be Blank
    '      focasfiled: Initial Focus to move to object.
    ''Format: (Formname, Focusobject)
    ''Example: PP_ClearAllField(Me, Me.Txtcode)
    ''Return :
    ''      Void : No return 

    Public Sub PP_ClearAllField(ByVal myctrl As Form, ByVal focasfiled As Control)

        ' Blanks inputs on the form down to two levels of nested GroupBox. At form level only
        ' TextBoxes are cleared; inside a GroupBox and a GroupBox within it, TextBox, ComboBox and
        ' MaskedTextBox are cleared, and no other container type is entered. Every TextBox reached
        ' is also switched to upper-case entry, and focus then moves to focasfiled, which must not
        ' be Nothing.
        Dim col1 As Control
        For Each col1 In myctrl.Controls

            If TypeOf (col1) Is TextBox Then
                col1.Text = ""
                Dim tx As TextBox
                tx = CType(col1, TextBox)
                tx.CharacterCasing = CharacterCasing.Upper
            End If
            If TypeOf (col1) Is GroupBox Then
                Dim col2 As Control
                For Each col2 In col1.Controls
                    If TypeOf (col2) Is TextBox Then
                        col2.Text = ""
                        Dim tx As TextBox
                        tx = CType(col2, TextBox)
                        tx.CharacterCasing = CharacterCasing.Upper
                    End If
                    If TypeOf (col2) Is ComboBox Then
                        col2.Text = ""
                    End If
                    If TypeOf (col2) Is MaskedTextBox Then
                        col2.Text = ""
                    End If
                    If TypeOf (col2) Is GroupBox Then
                        Dim col3 As Control
                        For Each col3 In col2.Controls
                            If TypeOf (col3) Is TextBox Then
                                col3.Text = ""
                                Dim tx As TextBox
                                tx = CType(col3, TextBox)
                                tx.CharacterCasing = CharacterCasing.Upper
                            End If
                            If TypeOf (col3) Is ComboBox Then
                                col3.Text = ""
                            End If
                            If TypeOf (col3) Is MaskedTextBox Then
                                col3.Text = ""
                            End If
                        Next
                    End If
                Next


            End If

        Next
        focasfiled.Focus()

    End Sub

    ''' <summary>
    ''' Same clearing walk as the two-argument overload, without moving focus afterwards.
    ''' </summary>
    Public Sub PP_ClearAllField(ByVal myctrl As Form)

        Dim col1 As Control
        For Each col1 In myctrl.Controls

            If TypeOf (col1) Is TextBox Then
                col1.Text = ""
                Dim tx As TextBox
                tx = CType(col1, TextBox)
                tx.CharacterCasing = CharacterCasing.Upper
            End If
            If TypeOf (col1) Is GroupBox Then
                Dim col2 As Control
                For Each col2 In col1.Controls
                    If TypeOf (col2) Is TextBox Then
                        col2.Text = ""
                        Dim tx As TextBox
                        tx = CType(col2, TextBox)
                        tx.CharacterCasing = CharacterCasing.Upper
                    End If
                    If TypeOf (col2) Is ComboBox Then
                        col2.Text = ""
                    End If
                    If TypeOf (col2) Is MaskedTextBox Then
                        col2.Text = ""
                    End If
                    If TypeOf (col2) Is GroupBox Then
                        Dim col3 As Control
                        For Each col3 In col2.Controls
                            If TypeOf (col3) Is TextBox Then
                                col3.Text = ""
                                Dim tx As TextBox
                                tx = CType(col3, TextBox)
                                tx.CharacterCasing = CharacterCasing.Upper
                            End If
                            If TypeOf (col3) Is ComboBox Then
                                col3.Text = ""
                            End If
                            If TypeOf (col3) Is MaskedTextBox Then
                                col3.Text = ""
                            End If
                        Next
                    End If
                Next


            End If

        Next

    End Sub
    ''' <summary>
    ''' Returns True when the query on stable with the raw WHERE text in sCondi returns any row.
    ''' sCondi is inserted verbatim, so it carries its own quoting, and errors from GetDataTable
    ''' pass through uncaught.
    ''' </summary>
    Public Function PP_CheckDuplicate(ByVal sfiled As String, ByVal stable As String, ByVal sCondi As String) As Boolean
        Dim dt As New DataTable
        Dim s_sql As String

        s_sql = "select " & sfiled & " from  " & stable & " where " & sCondi & ""
        dt = GetDataTable(s_sql, dt)
        If dt.Rows.Count <> 0 Then
            PP_CheckDuplicate = True
        Else
            PP_CheckDuplicate = False
        End If
    End Function

    ''==================FUCTION TO UPDATE INSERT AND DELETE SQLITE=================
    Public Function GetExecuteNonQuery(ByVal SQLiteCommandText As String) As Integer
        ' Runs the statement and returns the number of rows it changed. Needs con already open;
        ' any exception goes back to the caller.
        Dim intAffectedRows As Integer = 0
        Dim SQLiteCommand As New SQLiteCommand(SQLiteCommandText, con)

        SQLiteCommand.CommandType = CommandType.Text
        Try
            intAffectedRows = SQLiteCommand.ExecuteNonQuery()
        Catch e As Exception
            Throw e
        End Try

        Return intAffectedRows
    End Function
    '================GET ISAVED RETURN FUNTION==============
    Public Function GetExecuteScalar(ByVal SQLiteCommandText As String) As Integer
        ' Returns the first column of the first result row, converted to Integer on return. A
        ' query with no rows gives Nothing, which converts to 0, and exceptions are rethrown.
        Dim sqliteCommand As New SQLiteCommand(SQLiteCommandText, con)
        sqliteCommand.CommandType = CommandType.Text
        Dim intAffectedValue As Object
        Try
            intAffectedValue = sqliteCommand.ExecuteScalar()
        Catch e As Exception
            intAffectedValue = 0
            Throw e
        End Try
        Return intAffectedValue
    End Function
    '========================GET DATATABLE ================================
    Public Function GetDataTable(ByVal SqlSelectCommandText As String, ByRef dataTable As DataTable) As DataTable
        ' Replaces the caller's dataTable variable, passed ByRef, with the first result table, or
        ' with a new empty table when the query produced none. On failure the rows of the caller's
        ' original table are cleared before the error is rethrown, so pass no table whose rows
        ' must survive a failed query.
        Try

            Dim sqlDataSet As New DataSet
            sqlDataSet = GetDataSet(SqlSelectCommandText)
            If sqlDataSet.Tables.Count > 0 Then
                dataTable = sqlDataSet.Tables(0)
            Else
                dataTable = New DataTable
            End If
        Catch e As Exception
            dataTable.Rows.Clear()
            Throw e
        End Try
        Return dataTable
    End Function
    '==========GET DATSET ================================================
    Public Function GetDataSet(ByVal SqlSelectCommandText As String) As DataSet
        ' Fills a new DataSet with the query result. The adapter opens and closes con itself when
        ' it is closed, and errors are rethrown.
        Dim sqlSelectCommand As New SQLiteCommand(SqlSelectCommandText, con)
        Dim sqlDataAdapter As New SQLiteDataAdapter(sqlSelectCommand)
        Dim sqlDataSet As New DataSet
        Try
            sqlDataAdapter.Fill(sqlDataSet)
        Catch e As Exception
            Throw e
        End Try
        Return sqlDataSet
    End Function

    ''' <summary>
    ''' Copies the live database file into the backup folder from settings, under a name stamped
    ''' with the current time. Any failure is shown to the user and not rethrown.
    ''' </summary>
    Public Sub PP_Autobackup()
        Dim dd As Date = Date.Now
        Dim svr As String
        Try
            ' Same path resolution as PP_Create_Connection. The time stamp uses dots in place of
            ' colons, which Windows file names cannot contain, so a copy made at 14:05:09 carries
            ' 14.05.09. AllDialogs shows the shell's progress and overwrite prompts, and DoNothing
            ' makes a cancelled copy return quietly instead of throwing.
            If My.Settings.server = "" Then svr = appPath & "\labdb.db" Else svr = My.Settings.server

            ' The same copy as My.Computer.FileSystem.CopyFile, whose form with dialogs copies a folder under Mono.
            FileIO.FileSystem.CopyFile(svr, My.Settings.backuppath & "\patho_" & dd.ToString("dd-MM-yy HH.mm.ss") & ".db", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        Catch ex As Exception
            MsgBox("Error..," & Environment.NewLine & "" + Err.Description + "", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)

        End Try

    End Sub
    ''' <summary>
    ''' Opens URL with the named browser executable. If starting that program fails, it falls back
    ''' to handing the URL alone to Process.Start, as the default path does.
    ''' </summary>
    Public Sub NavigateWebURL(ByVal URL As String, Optional ByVal browser As String = "default")
        If Not browser = "default" Then
            Try
                'Navigate to URL with use of Specific Browser
                Process.Start(browser, URL)
            Catch ex As Exception
                Process.Start(URL)
            End Try
        Else
            Process.Start(URL) 'Navigate to URL in Default Browser
        End If
    End Sub

    ''' <summary>
    ''' Compares input with two dates shown on frmBG: the validity date in lblvalidity and the last
    ''' verification date in txtlastverify. Past the validity date it writes encrypted ackey and
    ''' verifydate settings built from that date and the C: volume serial, saves them and tells the
    ''' user to contact the admin. Otherwise, past the last verification date, it asks for an
    ''' internet connection and opens the verification form. Both texts must parse with CDate under
    ''' the current culture or this throws.
    ''' </summary>
    Public Sub check_validity(input As Date)
        ' Reads the C: drive's volume serial number through WMI; it becomes part of both stored
        ' settings.
        Dim oDisk As New ManagementObject(String.Format("win32_logicaldisk.deviceid=""{0}:""", "C"))
        oDisk.Get()
        Dim serial As String = oDisk("VolumeSerialNumber").ToString()
        ' Formatting to yyyy-MM-dd and parsing back drops the time of day, so an input on the
        ' validity day itself is not later than the validity date.
        Dim todaysdate As Date = CDate(input.ToString("yyyy-MM-dd"))
        Dim servervdate As Date = CDate(frmBG.lblvalidity.Text)
        Dim lastverify As Date = CDate(frmBG.txtlastverify.Text)
        If todaysdate > servervdate Then
            My.Settings.ackey = RijndaelSimple.Encrypt("0/" & servervdate & "/" & serial & "/")
            My.Settings.verifydate = RijndaelSimple.Encrypt(serial & "/" & servervdate)
            My.Settings.Save()
            MsgBox("Update Available, Please contact Admin")
        Else
            If todaysdate > lastverify Then
                ' The message repeats the same request in Hindi.
                MsgBox("Checking For Updates, Please Connect Internet to Continue." & Environment.NewLine & "(अपडेट की जांच की जा रही है, जारी रखने के लिए कृपया इंटरनेट कनेक्ट करें।)", vbOKOnly, "Update")
                verification.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Issues the next number for the counter and document pair inside the caller's transaction, so
    ''' the read and the write-back commit or roll back together. An existing Nos is incremented and
    ''' padded to four digits: with COUNTERCODE "C1", doc "INV" and Nos "0041", Nos becomes "0042"
    ''' and the result is "C1INV0042". With no row yet, "0001" is inserted and "C1INV0001" returned.
    ''' Past 9999 the padding no longer limits the width, giving five digits.
    ''' </summary>
    Public Function Get_Param(ByVal COUNTERCODE As String, ByVal doc As String, ByVal tran As SQLiteTransaction) As String
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        Dim pval As String
        Dim ustr As String
        Get_Param = ""
        sq.SelectCommand = New SQLiteCommand("Select Nos from Paramtable where doc=@doc and countercode=@code ", con, tran)
        sq.SelectCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.SelectCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            pval = ds.Tables(0).Rows(0)(0).ToString
            pval = Format(Int(pval) + 1, "0000")
            ustr = "update Paramtable set nos=@nos where doc=@doc and countercode=@code"
            ' InsertCommand only carries the UPDATE here; it is run directly, not through the
            ' adapter.
            sq.InsertCommand = New SQLiteCommand(ustr, con, tran)
            sq.InsertCommand.Parameters.AddWithValue("@nos", pval)
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))

            sq.InsertCommand.ExecuteNonQuery()
            Get_Param = COUNTERCODE + doc + pval

        Else
            Dim istr As String
            istr = "insert into Paramtable (CounterCode,doc,nos) values (@code,@doc,'0001')"
            sq.InsertCommand = New SQLiteCommand(istr, con, tran)
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.ExecuteNonQuery()
            Get_Param = COUNTERCODE + doc + "0001"
        End If

        Return Get_Param
    End Function
    ''' <summary>
    ''' Proposes the next sales number as doc, a slash and one more than the stored Nos, without
    ''' writing it back, so two calls before an update return the same number;
    ''' Get_Param_Sales_Update records it. Val drops leading zeros: for doc "S", Nos "0015" gives
    ''' "S/16". A missing row is created at once with "0001" and "S/1" returned, so that first
    ''' number is already recorded. COUNTERCODE selects the row but is not part of the result.
    ''' </summary>
    Public Function Get_Param_Sales(ByVal COUNTERCODE As String, ByVal doc As String) As String
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        Dim pval As String
        Get_Param_Sales = ""
        sq.SelectCommand = New SQLiteCommand("Select Nos from Paramtable where doc=@doc and countercode=@code ", con)
        sq.SelectCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.SelectCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            pval = ds.Tables(0).Rows(0)(0).ToString
            pval = Val(pval) + 1
            Get_Param_Sales = doc & "/" & pval

        Else
            Dim istr As String
            istr = "insert into Paramtable (CounterCode,doc,nos) values (@code,@doc,'0001')"
            sq.InsertCommand = New SQLiteCommand(istr, con)
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.ExecuteNonQuery()
            Get_Param_Sales = doc & "/" & "1"
        End If
        Return Get_Param_Sales
    End Function
    ''' <summary>
    ''' Same as the two-argument Get_Param_Sales, but the lookup and any insert run inside the
    ''' caller's transaction.
    ''' </summary>
    Public Function Get_Param_Sales(ByVal COUNTERCODE As String, ByVal doc As String, ByVal tran As SQLiteTransaction) As String
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        Dim pval As String
        Get_Param_Sales = ""
        sq.SelectCommand = New SQLiteCommand("Select Nos from Paramtable where doc=@doc and countercode=@code ", con, tran)
        sq.SelectCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.SelectCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            pval = ds.Tables(0).Rows(0)(0).ToString
            pval = Val(pval) + 1
            Get_Param_Sales = doc & "/" & pval

        Else
            Dim istr As String
            istr = "insert into Paramtable (CounterCode,doc,nos) values (@code,@doc,'0001')"
            sq.InsertCommand = New SQLiteCommand(istr, con, tran)
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.ExecuteNonQuery()
            Get_Param_Sales = doc & "/" & "1"
        End If
        Return Get_Param_Sales
    End Function
    ''' <summary>
    ''' Stores lastnos as the pair's Nos inside the caller's transaction, exactly as given with no
    ''' padding, so "16" is stored as "16"; Val and Int read padded and unpadded forms the same. If
    ''' no row matches the pair, nothing is written and no error is raised.
    ''' </summary>
    Public Sub Get_Param_Sales_Update(ByVal COUNTERCODE As String, ByVal doc As String, ByVal lastnos As String, ByVal tran As SQLiteTransaction)

        Dim sq As SQLiteDataAdapter
        sq = New SQLiteDataAdapter

        Dim ustr As String

        ustr = "update Paramtable set nos=@nos where doc=@doc and countercode=@code"
        sq.InsertCommand = New SQLiteCommand(ustr, con, tran)
        sq.InsertCommand.Parameters.AddWithValue("@nos", If(lastnos, ""))
        sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))

        sq.InsertCommand.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Same numbering as the transactional Get_Param, but each statement commits on its own, so the
    ''' read and the update are separate commits rather than one unit.
    ''' </summary>
    Public Function Get_Param(ByVal COUNTERCODE As String, ByVal doc As String) As String
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter
        Dim pval As String
        Dim ustr As String
        Get_Param = ""
        sq.SelectCommand = New SQLiteCommand("Select Nos from Paramtable where doc=@doc and countercode=@code ", con)
        sq.SelectCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.SelectCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            pval = ds.Tables(0).Rows(0)(0).ToString
            pval = Format(Int(pval) + 1, "0000")
            ustr = "update Paramtable set nos=@nos where doc=@doc and countercode=@code"
            sq.InsertCommand = New SQLiteCommand(ustr, con)
            sq.InsertCommand.Parameters.AddWithValue("@nos", pval)
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))

            sq.InsertCommand.ExecuteNonQuery()
            Get_Param = COUNTERCODE + doc + pval

        Else
            Dim istr As String
            istr = "insert into Paramtable (CounterCode,doc,nos) values (@code,@doc,'0001')"
            sq.InsertCommand = New SQLiteCommand(istr, con)
            sq.InsertCommand.Parameters.AddWithValue("@code", If(COUNTERCODE, ""))
            sq.InsertCommand.Parameters.AddWithValue("@doc", If(doc, ""))
            sq.InsertCommand.ExecuteNonQuery()
            Get_Param = COUNTERCODE + doc + "0001"
        End If


        Return Get_Param
    End Function
    ''' <summary>
    ''' Returns the stored Nos text for the pair inside the caller's transaction without changing
    ''' it. With no matching row the function value is never assigned and the result is Nothing.
    ''' </summary>
    Public Function Get_lastParam(ByVal countercode As String, ByVal doc As String, ByVal tran As SQLiteTransaction) As String
        Dim sq As SQLiteDataAdapter
        Dim ds As New DataSet
        sq = New SQLiteDataAdapter

        sq.SelectCommand = New SQLiteCommand("Select Nos from Paramtable where doc=@doc and countercode=@code ", con, tran)
        sq.SelectCommand.Parameters.AddWithValue("@doc", If(doc, ""))
        sq.SelectCommand.Parameters.AddWithValue("@code", If(countercode, ""))
        sq.Fill(ds)
        If ds.Tables(0).Rows.Count <> 0 Then
            Get_lastParam = ds.Tables(0).Rows(0)(0).ToString
        End If
    End Function
End Module
