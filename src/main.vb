' Main window of an asset management program: it hosts the child forms as their container and
' starts and ends each log-in session. On load it stops a second copy of the program, applies the
' saved skin, hides itself and shows the log-in form. Each menu handler opens one screen and
' disables its own menu item. The report handlers branch on My.Settings.selectedServer: "SQL
' Server" passes a prebuilt report object to reportForm, while any other value builds MySQL query
' text with ?P_ parameters and passes it, with an adaptor and a typed table, to
' reportFormForMySQL. Logging out clears LOGIN_FLAG for My.Settings.loginUser and, only when that
' update succeeds, empties the saved user and server.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.Form
Imports DevExpress.XtraEditors

Public Class main

    ''' <summary>
    ''' Supplies the connection string through getSqlConnectionString; the same call feeds both the
    ''' SqlClient and the MySQL connections.
    ''' </summary>
    Dim d As New dbClass
    Dim g As New generalClass

    ''' <summary>
    ''' Long-lived connections kept on the form. Each operation opens one and closes it in a Finally
    ''' block, so none stays open between menu actions.
    ''' </summary>
    Dim sqlconn As New SqlConnection
    ''' <summary>
    ''' main_Load and mnuClearDB set this field's connection string. The MySQL branch of logout
    ''' declares its own local connection instead of using this field.
    ''' </summary>
    Dim mysqlconn As New MySqlConnection

    ''' <summary>
    ''' Ends the session in the database by setting LOGIN_FLAG to NULL for the saved user. It runs
    ''' on the menu log-out and again when the form closes.
    ''' </summary>
    Private Sub logout()
        ' Records whether the UPDATE succeeded. If the database call throws, the saved user and
        ' server stay in My.Settings, so the next log-out tries the same user again.
        Dim b As Boolean = False
        ' Only the exact text "SQL Server" selects SqlClient. Any other value goes to the MySQL
        ' branch, including the empty string that an earlier successful log-out writes back.
        If My.Settings.selectedServer = "SQL Server" Then

            ' Reset on every call, because My.Settings.selectedServer can change between sessions
            ' after main_Load has already run.
            sqlconn.ConnectionString = d.getSqlConnectionString
            Try
                sqlconn.Open()
                Dim cmd As SqlCommand = sqlconn.CreateCommand()
                ' SqlClient uses named @ parameters. The user id is bound as a value, not joined
                ' into the SQL text.
                cmd.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = @USER_ID "
                cmd.Parameters.AddWithValue("@USER_ID", My.Settings.loginUser)
                cmd.ExecuteNonQuery()
                b = True
            Catch ex As Exception
                b = False
                g.sendError(ex.Message)
            Finally
                ' Closing in Finally releases the connection whether ExecuteNonQuery succeeded or
                ' threw.
                sqlconn.Close()
            End Try

        Else
            ' This local connection hides the field of the same name inside this block, so the
            ' field's state is not touched here.
            Dim mysqlconn As New MySqlConnection
            mysqlconn.ConnectionString = d.getSqlConnectionString
            Try
                mysqlconn.Open()
                Dim cmd As MySqlCommand
                cmd = mysqlconn.CreateCommand()
                ' MySQL Connector marks parameters with ?, so the parameter name must keep the ?
                ' prefix to match the placeholder.
                cmd.CommandText = "UPDATE ASSET_SYSTEM_USER SET LOGIN_FLAG = NULL WHERE USER_ID = ?USER_ID "
                cmd.Parameters.AddWithValue("?USER_ID", My.Settings.loginUser)
                cmd.ExecuteNonQuery()
                b = True
            Catch ex As Exception
                b = False
                g.sendError(ex.Message)
            Finally
                mysqlconn.Close()
            End Try
        End If

        ' Clearing and saving happen only after the database update succeeds. The cleared settings
        ' persist, so a later log-in has to supply the user and the server again.
        If b = True Then
            My.Settings.loginUser = ""
            My.Settings.selectedServer = ""
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Clears the login flag when the window closes. If the user already logged out from the menu,
    ''' this second call runs with the emptied settings and takes the MySQL branch.
    ''' </summary>
    Private Sub main_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        logout()
    End Sub

    ''' <summary>
    ''' Load order matters: the single-instance check runs first, then the skin, then the window
    ''' hides and hands control to the log-in form.
    ''' </summary>
    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'หากมีการเรียกใช้โปรแกรมนี้ไปแล้ว โปรแกรมจะถูกปิด
        Dim appName As String = ""
        ' The product name must match the process name for the count below to find other copies.
        appName = My.Application.Info.ProductName
        ' The returned array includes this process itself. One other running copy gives a length
        ' of 2, so the program shows the error and stops with End.
        Dim CProcess As Process() = System.Diagnostics.Process.GetProcessesByName(appName)
        If CProcess.Length > 1 Then
            g.sendError("โปรแกรมถูกเปิดใช้งานอยู่ก่อนแล้ว ไม่สามารถเปิดซ้ำได้")
            End
        End If
        ' An empty selectedTheme falls back to defTheme, so the skin is always set from one of the
        ' two settings.
        If My.Settings.selectedTheme <> "" Then
            mainLF.LookAndFeel.SkinName = My.Settings.selectedTheme
        Else
            mainLF.LookAndFeel.SkinName = My.Settings.defTheme
        End If
        ' The main window is hidden while the log-in form is shown.
        Me.Hide()
        login.Show()
        Me.BackgroundImage = My.Resources.AM_bg


        ' This uses whatever server setting exists at load time, before the log-in runs. That is
        ' why the handlers that use these connections assign the string again just before use.
        If My.Settings.selectedServer = "SQL Server" Then
            sqlconn.ConnectionString = d.getSqlConnectionString
        Else
            mysqlconn.ConnectionString = d.getSqlConnectionString
        End If
    End Sub

    ''' <summary>
    ''' Disabling the item blocks a second copy of the same child form while the item stays
    ''' disabled. The form is made an MDI child of this window.
    ''' </summary>
    Private Sub mnuAssetMngr_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAssetMngr.ItemClick
        Dim f As New AM01
        mnuAssetMngr.Enabled = False
        f.MdiParent = Me
        f.Show()
        g.disableAllMenu()
    End Sub

    ''' <summary>
    ''' Same pattern as the asset manager: the item is disabled, the form becomes an MDI child, and
    ''' g.disableAllMenu is called after Show.
    ''' </summary>
    Private Sub mnuTypeMng_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTypeMng.ItemClick
        Dim f As New MD01
        f.MdiParent = Me
        mnuTypeMng.Enabled = False
        f.Show()
        g.disableAllMenu()
    End Sub

    Private Sub mnuGroupMng_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuGroupMng.ItemClick
        Dim f As New MD02
        f.MdiParent = Me
        mnuGroupMng.Enabled = False
        f.Show()
        g.disableAllMenu()
    End Sub

    Private Sub mnuLocMng_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLocMng.ItemClick
        Dim f As New MD03
        f.MdiParent = Me
        mnuLocMng.Enabled = False
        f.Show()
        g.disableAllMenu()
    End Sub

    ''' <summary>
    ''' Opens MD04 as an MDI child and then calls g.disableAllMenu, in the same order as the other
    ''' master-data screens.
    ''' </summary>
    Private Sub mnuAstUserMng_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAstUserMng.ItemClick
        Dim f As New MD04
        f.MdiParent = Me
        mnuAstMng.Enabled = False
        f.Show()
        g.disableAllMenu()
    End Sub

    ''' <summary>
    ''' The database flag is cleared before the log-in form reappears, so the next log-in starts
    ''' from a cleared flag and cleared settings when the update succeeds.
    ''' </summary>
    Private Sub mnuLogOut_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuLogOut.ItemClick
        logout()
        Me.Hide()
        login.Show()
    End Sub

    Private Sub mnuSysUserMng_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSysUserMng.ItemClick
        Dim f As New MD05
        f.MdiParent = Me
        mnuSysUserMng.Enabled = False
        f.Show()
        g.disableAllMenu()
    End Sub

    ''' <summary>
    ''' SP02 is not given an MDI parent. It opens as a separate window.
    ''' </summary>
    Private Sub mnuOptions_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuOptions.ItemClick
        Dim f As New SP02
        mnuOptions.Enabled = False
        f.Show()
        ' Disabling the whole main form keeps the user out of every menu while SP02 is shown.
        Me.Enabled = False
    End Sub

    ''' <summary>
    ''' The About window follows the same pattern as the options window: a separate window, with the
    ''' main form disabled behind it.
    ''' </summary>
    Private Sub mnuAbout_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAbout.ItemClick
        Dim ab As New About
        mnuAbout.Enabled = False
        ab.Show()
        Me.Enabled = False
    End Sub

    Private Sub mnuAM02_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAM02.ItemClick
        Dim f As New AM02
        mnuAM02.Enabled = False
        f.MdiParent = Me
        f.Show()
        g.disableAllMenu()
    End Sub

    ''' <summary>
    ''' For SQL Server the AR001 report object carries its own query. For MySQL the query text is
    ''' built here and handed to the report form.
    ''' </summary>
    Private Sub mnuAR001_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR001.ItemClick
        ' Only the exact text "SQL Server" picks the SqlClient report. Every other value uses the
        ' MySQL query.
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR001
            Dim rptf As New reportForm(rpt, "AR001", "Asset Depreciation Report", mnuAR001)
            mnuAR001.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        Else
            Dim sql As String
            ' The query joins ASSET_ITEM, ASSET_DEPRE_INFO and ASSET_DEPRE_HISTORY on ASSET_CODE,
            ' giving one row per asset per history year. Subselects supply the English and Thai
            ' names. Each ?P_ filter is switched off by an empty string: with P_ASSET_TYPE empty
            ' every type passes, and with a type id only matching items remain. NET_CAL_PRICE
            ' keeps CAL_PRICE for 'IN', subtracts SCRAP_VALUE for 'EX' (10000 − 1000 = 9000) and
            ' gives 0.0 otherwise. ACC_DEPRE sums ALL_DEPRE over every year of the asset, so it
            ' ignores the year filters.
            sql = " SELECT I.ASSET_CODE " & _
                " , (SELECT T.TYPE_NAME_ENG FROM ASSET_TYPE T WHERE I.ASSET_TYPE = T.TYPE_ID) ASSET_TYPE " & _
                " , (SELECT T.TYPE_NAME_THA FROM ASSET_TYPE T WHERE I.ASSET_TYPE = T.TYPE_ID) ASSET_TYPE_THA " & _
                " , (SELECT G.GROUP_NAME_ENG FROM ASSET_GROUP G WHERE I.ASSET_GROUP = G.GROUP_ID) ASSET_GROUP " & _
                " , (SELECT G.GROUP_NAME_THA FROM ASSET_GROUP G WHERE I.ASSET_GROUP = G.GROUP_ID) ASSET_GROUP_THA " & _
                " , (SELECT L.LOCATION_NAME_ENG FROM ASSET_LOCATION L WHERE I.ASSET_LOCATION = L.LOCATION_ID) ASSET_LOCATION " & _
                " , (SELECT L.LOCATION_NAME_THA FROM ASSET_LOCATION L WHERE I.ASSET_LOCATION = L.LOCATION_ID) ASSET_LOCATION_THA " & _
                " , I.MODEL_ENG " & _
                " , I.MODEL_THA " & _
                " , DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                " , I.LIFE " & _
                " , DATE_FORMAT(I.EXPIRE_DATE, '%d/%m/%Y') EXPIRE_DATE " & _
                " , I.BUY_PRICE " & _
                " , I.CAL_PRICE " & _
                " , CASE D.DEPRE_TYPE WHEN 'SL' THEN 'Straight Line' " & _
                " 		    WHEN 'DB' THEN 'Declining Balance' " & _
                " 		    WHEN 'SYD' THEN 'Sum of Years Digits' " & _
                " 		    ELSE 'None' END DEPRE_TYPE " & _
                " , CASE D.DEPRE_TYPE WHEN 'SL' THEN 'เส้นตรง' " & _
                " 		    WHEN 'DB' THEN 'ลดน้อยถอยลง' " & _
                " 		    WHEN 'SYD' THEN 'เส้นตรง' " & _
                " 		    ELSE 'None' END DEPRE_TYPE_THA " & _
                " , D.DEPRE_RATE " & _
                " , CASE I.STATUS WHEN '0' THEN 'AVAILABLE' " & _
                " 		 WHEN '1' THEN 'LOST' " & _
                " 		 WHEN '2' THEN 'SOLD' " & _
                " 		 WHEN '3' THEN 'DONATED' " & _
                " 		 WHEN '4' THEN 'EXPIRED' " & _
                " 		 WHEN '5' THEN 'WAITING' " & _
                " 		 ELSE 'None' END STATUS " & _
                " , CASE I.STATUS_DATE WHEN NULL THEN '-' " & _
                " 		     ELSE DATE_FORMAT(I.STATUS_DATE, '%d/%m/%Y') END STATUS_DATE  " & _
                " , I.STATUS_DETAIL " & _
                " , DATE_FORMAT(D.DEPRE_DATE, '%d/%m/%Y') LATEST_DEPRE_DATE " & _
                " , D.SCRAP_FLAG " & _
                " , CASE D.SCRAP_FLAG WHEN 'IN' THEN I.CAL_PRICE " & _
                " 		    WHEN 'EX' THEN I.CAL_PRICE - D.SCRAP_VALUE " & _
                " 		    ELSE 0.0 END NET_CAL_PRICE " & _
                " , H.JAN_DEPRE JAN_DEPRE " & _
                " , H.FEB_DEPRE FEB_DEPRE " & _
                " , H.MAR_DEPRE MAR_DEPRE " & _
                " , H.APR_DEPRE APR_DEPRE " & _
                " , H.MAY_DEPRE MAY_DEPRE " & _
                " , H.JUN_DEPRE JUN_DEPRE " & _
                " , H.JUL_DEPRE JUL_DEPRE " & _
                " , H.AUG_DEPRE AUG_DEPRE " & _
                " , H.SEP_DEPRE SEP_DEPRE " & _
                " , H.OCT_DEPRE OCT_DEPRE " & _
                " , H.NOV_DEPRE NOV_DEPRE " & _
                " , H.DEC_DEPRE DEC_DEPRE " & _
                " , H.ALL_DEPRE " & _
                " , H.DEPRE_YEAR " & _
                " , (SELECT SUM(H.ALL_DEPRE) FROM ASSET_DEPRE_HISTORY H WHERE H.ASSET_CODE = I.ASSET_CODE) ACC_DEPRE " & _
                " , CASE GET_PRE_DEPRE(I.ASSET_CODE, H.DEPRE_YEAR) WHEN NULL THEN 0.0 " & _
                "           ELSE GET_PRE_DEPRE(I.ASSET_CODE, H.DEPRE_YEAR) END PRE_DEPRE " & _
                " , I.OLD_ASSET_CODE " & _
                " FROM ASSET_ITEM I ,ASSET_DEPRE_INFO D, ASSET_DEPRE_HISTORY H " & _
                "             WHERE(I.ASSET_CODE = d.ASSET_CODE) " & _
                " AND I.ASSET_CODE = H.ASSET_CODE " & _
                " AND H.ASSET_CODE = D.ASSET_CODE " & _
                " AND (?P_ASSET_CODE = '' OR I.ASSET_CODE = ?P_ASSET_CODE)  " & _
                " AND (?P_YEAR_BEGIN = '' OR H.DEPRE_YEAR >= ?P_YEAR_BEGIN) " & _
                " AND (?P_YEAR_END = '' OR H.DEPRE_YEAR <= ?P_YEAR_END) " & _
                " AND (?P_ASSET_TYPE = '' OR I.ASSET_TYPE = ?P_ASSET_TYPE) " & _
                " AND (?P_ASSET_GROUP = '' OR I.ASSET_GROUP = ?P_ASSET_GROUP) " & _
                " AND (?P_ASSET_LOCATION = '' OR I.ASSET_LOCATION = ?P_ASSET_LOCATION) " & _
                " GROUP BY I.ASSET_CODE, I.ASSET_TYPE, I.ASSET_GROUP, I.ASSET_LOCATION, I.MODEL_ENG, I.BUY_DATE, I.LIFE, I.EXPIRE_DATE, " & _
                " 	       D.DEPRE_DATE, DEPRE_RATE, I.BUY_PRICE, I.CAL_PRICE, D.DEPRE_TYPE, I.STATUS, I.STATUS_DATE, I.STATUS_DETAIL, " & _
                "           H.JAN_DEPRE, H.FEB_DEPRE, H.MAR_DEPRE, H.APR_DEPRE, H.MAY_DEPRE, H.JUN_DEPRE, H.JUL_DEPRE, H.AUG_DEPRE, H.SEP_DEPRE, H.OCT_DEPRE, H.NOV_DEPRE, H.DEC_DEPRE, H.CAL_PRICE, H.ALL_DEPRE, " & _
                "           H.DEPRE_YEAR, d.SCRAP_FLAG, d.SCRAP_VALUE, I.OLD_ASSET_CODE " & _
                " ORDER BY I.ASSET_CODE, H.DEPRE_YEAR ASC"
            ' The typed dataset provides the AR001_MySQL_DataTable that the adaptor fills. The
            ' table name and the adaptor must match the columns this query returns.
            Dim rpt As New mysqlReportDS
            Dim rptAdaptor As New AR001_MySQL

            ' The adaptor, report name, title, menu item, query text and target table all go to
            ' the report form, which receives the ?P_ parameter values from its caller.
            Dim rptf As New reportFormForMySQL(rptAdaptor, "AR001_MySQL", "Asset Depreciation Report", mnuAR001, sql, rpt.AR001_MySQL_DataTable)
            mnuAR001.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same structure as AR001: a report object for SQL Server and query text for MySQL.
    ''' </summary>
    Private Sub mnuAR002_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR002.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR002
            Dim rptf As New reportForm(rpt, "AR002", "Asset Depreciation Report 2", mnuAR002)
            mnuAR002.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        Else
            Dim sql As String
            ' Uses the same joins and empty-string filters as AR001, but casts the amounts to
            ' DECIMAL(19,2), so 1234.567 comes back as 1234.57. It also returns SCRAP_VALUE, names
            ' the Thai method column DEPRE_THA, and adds MODEL_THA to the GROUP BY list.
            sql = " Select I.ASSET_CODE " & _
                " , (SELECT T.TYPE_NAME_ENG FROM ASSET_TYPE T WHERE I.ASSET_TYPE = T.TYPE_ID) ASSET_TYPE " & _
                " , (SELECT T.TYPE_NAME_THA FROM ASSET_TYPE T WHERE I.ASSET_TYPE = T.TYPE_ID) ASSET_TYPE_THA " & _
                " , (SELECT G.GROUP_NAME_ENG FROM ASSET_GROUP G WHERE I.ASSET_GROUP = G.GROUP_ID) ASSET_GROUP " & _
                " , (SELECT G.GROUP_NAME_THA FROM ASSET_GROUP G WHERE I.ASSET_GROUP = G.GROUP_ID) ASSET_GROUP_THA " & _
                " , (SELECT L.LOCATION_NAME_ENG FROM ASSET_LOCATION L WHERE I.ASSET_LOCATION = L.LOCATION_ID) ASSET_LOCATION " & _
                " , (SELECT L.LOCATION_NAME_THA FROM ASSET_LOCATION L WHERE I.ASSET_LOCATION = L.LOCATION_ID) ASSET_LOCATION_THA " & _
                " , I.MODEL_ENG " & _
                " , I.MODEL_THA " & _
                " , DATE_FORMAT(I.BUY_DATE, '%d/%m/%Y') BUY_DATE " & _
                " , I.LIFE " & _
                " , DATE_FORMAT(I.EXPIRE_DATE, '%d/%m/%Y') EXPIRE_DATE " & _
                " , CAST(I.BUY_PRICE AS DECIMAL(19,2)) BUY_PRICE " & _
                " , CAST(I.CAL_PRICE AS DECIMAL(19,2)) CAL_PRICE " & _
                " , CASE D.DEPRE_TYPE WHEN 'SL' THEN 'Straight Line' " & _
                " WHEN 'DB' THEN 'Declining Balance' " & _
                " WHEN 'SYD' THEN 'Sum of Years Digits' " & _
                " ELSE 'None' END DEPRE_TYPE " & _
                " , CASE D.DEPRE_TYPE WHEN 'SL' THEN 'เส้นตรง' " & _
                " WHEN 'DB' THEN 'ลดน้อยถอยลง' " & _
                " WHEN 'SYD' THEN 'เส้นโค้ง' " & _
                " ELSE '-' END DEPRE_THA " & _
                " , D.DEPRE_RATE " & _
                " , CASE I.STATUS WHEN '0' THEN 'AVAILABLE' " & _
                " WHEN '1' THEN 'LOST' " & _
                " WHEN '2' THEN 'SOLD' " & _
                " WHEN '3' THEN 'DONATED' " & _
                " WHEN '4' THEN 'EXPIRED' " & _
                " WHEN '5' THEN 'WAITING' " & _
                " ELSE 'None' END STATUS " & _
                " , CASE I.STATUS_DATE WHEN NULL THEN '-' " & _
                " ELSE DATE_FORMAT(I.STATUS_DATE, '%d/%m/%Y') END STATUS_DATE  " & _
                " , I.STATUS_DETAIL " & _
                " , DATE_FORMAT(D.DEPRE_DATE, '%d/%m/%Y') LATEST_DEPRE_DATE " & _
                " , D.SCRAP_FLAG " & _
                " , D.SCRAP_VALUE " & _
                " , CASE D.SCRAP_FLAG WHEN 'IN' THEN CAST(I.CAL_PRICE AS DECIMAL(19,2)) " & _
                " WHEN 'EX' THEN CAST((I.CAL_PRICE - D.SCRAP_VALUE) AS DECIMAL(19,2)) " & _
                " ELSE 0.0 END NET_CAL_PRICE " & _
                " , CAST(H.JAN_DEPRE AS DECIMAL(19,2)) JAN_DEPRE " & _
                " , CAST(H.FEB_DEPRE AS DECIMAL(19,2)) FEB_DEPRE " & _
                " , CAST(H.MAR_DEPRE AS DECIMAL(19,2)) MAR_DEPRE " & _
                " , CAST(H.APR_DEPRE AS DECIMAL(19,2)) APR_DEPRE " & _
                " , CAST(H.MAY_DEPRE AS DECIMAL(19,2)) MAY_DEPRE " & _
                " , CAST(H.JUN_DEPRE AS DECIMAL(19,2)) JUN_DEPRE " & _
                " , CAST(H.JUL_DEPRE AS DECIMAL(19,2)) JUL_DEPRE " & _
                " , CAST(H.AUG_DEPRE AS DECIMAL(19,2)) AUG_DEPRE " & _
                " , CAST(H.SEP_DEPRE AS DECIMAL(19,2)) SEP_DEPRE " & _
                " , CAST(H.OCT_DEPRE AS DECIMAL(19,2)) OCT_DEPRE " & _
                " , CAST(H.NOV_DEPRE AS DECIMAL(19,2)) NOV_DEPRE " & _
                " , CAST(H.DEC_DEPRE AS DECIMAL(19,2)) DEC_DEPRE " & _
                " , CAST(H.ALL_DEPRE AS DECIMAL(19,2)) ALL_DEPRE " & _
                " , H.DEPRE_YEAR " & _
                " , (SELECT SUM(H.ALL_DEPRE) FROM ASSET_DEPRE_HISTORY H WHERE H.ASSET_CODE = I.ASSET_CODE) ACC_DEPRE " & _
                " , CASE GET_PRE_DEPRE(I.ASSET_CODE, H.DEPRE_YEAR) WHEN NULL THEN 0.0 " & _
                " ELSE CAST(GET_PRE_DEPRE(I.ASSET_CODE, H.DEPRE_YEAR) AS DECIMAL(19,2)) END PRE_DEPRE " & _
                " , I.OLD_ASSET_CODE " & _
                " FROM ASSET_ITEM I ,ASSET_DEPRE_INFO D, ASSET_DEPRE_HISTORY H " & _
                " WHERE(I.ASSET_CODE = d.ASSET_CODE) " & _
                " AND I.ASSET_CODE = H.ASSET_CODE " & _
                " AND H.ASSET_CODE = D.ASSET_CODE " & _
                " AND (?P_ASSET_CODE = '' OR I.ASSET_CODE = ?P_ASSET_CODE)  " & _
                " AND (?P_YEAR_BEGIN = '' OR H.DEPRE_YEAR >= ?P_YEAR_BEGIN) " & _
                " AND (?P_YEAR_END = '' OR H.DEPRE_YEAR <= ?P_YEAR_END) " & _
                " AND (?P_ASSET_TYPE = '' OR I.ASSET_TYPE = ?P_ASSET_TYPE) " & _
                " AND (?P_ASSET_GROUP = '' OR I.ASSET_GROUP = ?P_ASSET_GROUP) " & _
                " AND (?P_ASSET_LOCATION = '' OR I.ASSET_LOCATION = ?P_ASSET_LOCATION) " & _
                " GROUP BY I.ASSET_CODE, I.ASSET_TYPE, I.ASSET_GROUP, I.ASSET_LOCATION, I.MODEL_ENG, I.BUY_DATE, I.LIFE, I.EXPIRE_DATE, " & _
                " D.DEPRE_DATE, DEPRE_RATE, I.BUY_PRICE, I.CAL_PRICE, D.DEPRE_TYPE, I.STATUS, I.STATUS_DATE, I.STATUS_DETAIL, " & _
                "  H.JAN_DEPRE, H.FEB_DEPRE, H.MAR_DEPRE, H.APR_DEPRE, H.MAY_DEPRE, H.JUN_DEPRE, H.JUL_DEPRE, H.AUG_DEPRE, H.SEP_DEPRE, H.OCT_DEPRE, H.NOV_DEPRE, H.DEC_DEPRE, H.CAL_PRICE, H.ALL_DEPRE, " & _
                "  H.DEPRE_YEAR, d.SCRAP_FLAG, d.SCRAP_VALUE, I.OLD_ASSET_CODE, I.MODEL_THA " & _
                " ORDER BY I.ASSET_CODE, H.DEPRE_YEAR ASC "
            ' Fills AR002_MySQL_DataTable, whose columns must follow the aliases in the query
            ' above.
            Dim rpt As New mysqlReportDS
            Dim rptAdaptor As New AR002_MySQL

            ' Passes the same kinds of arguments as AR001, with the AR002 names and table.
            Dim rptf As New reportFormForMySQL(rptAdaptor, "AR002_MySQL", "Asset Depreciation Report 2", mnuAR002, sql, rpt.AR002_MySQL_DataTable)
            mnuAR002.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    Private Sub mnuAM03_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAM03.ItemClick
        Dim f As New AM03
        mnuAM03.Enabled = False
        f.MdiParent = Me
        f.Show()
        g.disableAllMenu()
    End Sub

    Private Sub mnuAM04_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAM04.ItemClick
        Dim f As New AM04
        mnuAM04.Enabled = False
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub mnuTRANSFER_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTRANSFER.ItemClick
        Dim f As New TRANSFER
        mnuTRANSFER.Enabled = False
        f.MdiParent = Me
        f.Show()
    End Sub

    Private Sub mnuAM05_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAM05.ItemClick
        Dim f As New AM05
        f.MdiParent = Me
        mnuAM05.Enabled = False
        f.Show()
    End Sub

    Private Sub mnuAM06_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAM06.ItemClick
        Dim f As New AM06
        f.MdiParent = Me
        mnuAM06.Enabled = False
        f.Show()
    End Sub

    ''' <summary>
    ''' Movement report: a report object for SQL Server, or built query text for MySQL.
    ''' </summary>
    Private Sub mnuAR003_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR003.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR003
            Dim rptf As New reportForm(rpt, "AR003", "Asset Movement Report", mnuAR003)
            mnuAR003.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        Else
            Dim sql As String
            ' Each row is one entry in ASSET_MOVEMENT_HISTORY. The old and new location and user
            ' ids are turned into names by subselects. SUBMIT_BY maps the system user in
            ' MH.USER_ID to a person through ASSET_SYSTEM_USER.ASSET_USER_ID. The LEFT JOIN keeps
            ' movements whose asset row is missing, but only while the type and group filters are
            ' empty, because a NULL AI column fails the equality test. An empty ?P_ value switches
            ' off each filter.
            sql = "SELECT MH.ASSET_CODE " & _
            " , AI.MODEL_ENG " & _
                " , AI.MODEL_THA " & _
                " , MH.OLD_LOCATION " & _
                " , (SELECT AL.LOCATION_NAME_ENG FROM ASSET_LOCATION AL WHERE AL.LOCATION_ID = MH.OLD_LOCATION) OLD_LOCATION_NAME " & _
                " , (SELECT AL.LOCATION_NAME_THA FROM ASSET_LOCATION AL WHERE AL.LOCATION_ID = MH.OLD_LOCATION) OLD_LOCATION_NAME_THA " & _
                " , MH.OLD_USER " & _
                " , (SELECT CONCAT(AU.USER_FIRSTNAME, ' ', AU.USER_LASTNAME) FROM ASSET_USER AU WHERE AU.USER_ID = MH.OLD_USER) OLD_USER_FULLNAME " & _
                " , MH.NEW_LOCATION " & _
                " , (SELECT AL.LOCATION_NAME_ENG FROM ASSET_LOCATION AL WHERE AL.LOCATION_ID = MH.NEW_LOCATION) NEW_LOCATION_NAME " & _
                " , (SELECT AL.LOCATION_NAME_THA FROM ASSET_LOCATION AL WHERE AL.LOCATION_ID = MH.NEW_LOCATION) NEW_LOCATION_NAME_THA " & _
                " , MH.NEW_USER " & _
                " , (SELECT CONCAT(AU.USER_FIRSTNAME, ' ', AU.USER_LASTNAME) FROM ASSET_USER AU WHERE AU.USER_ID = MH.NEW_USER) NEW_USER_FULLNAME " & _
                " , DATE_FORMAT(MH.TRANSFER_DATE, '%d/%m/%Y') TRANSFER_DATE " & _
                " , MH.USER_ID " & _
                " , (SELECT CONCAT(U.USER_FIRSTNAME, ' ', U.USER_LASTNAME)     " & _
                "    FROM ASSET_USER U LEFT JOIN ASSET_SYSTEM_USER SU ON U.USER_ID = SU.ASSET_USER_ID     " & _
                "    WHERE SU.USER_ID = MH.USER_ID) SUBMIT_BY " & _
                " FROM ASSET_MOVEMENT_HISTORY MH LEFT JOIN ASSET_ITEM AI ON MH.ASSET_CODE = AI.ASSET_CODE " & _
                " WHERE (?P_ASSET_CODE = '' OR MH.ASSET_CODE = ?P_ASSET_CODE) " & _
                " AND (?P_ASSET_TYPE = '' OR AI.ASSET_TYPE = ?P_ASSET_TYPE) " & _
                " AND (?P_ASSET_GROUP = '' OR AI.ASSET_GROUP = ?P_ASSET_GROUP) " & _
                " AND (?P_ASSET_TYPE = '' OR AI.ASSET_TYPE = ?P_ASSET_TYPE) " & _
                " AND (?P_FROM_LOCATION = '' OR MH.OLD_LOCATION = ?P_FROM_LOCATION) " & _
                " AND (?P_TO_LOCATION = '' OR MH.NEW_LOCATION = ?P_TO_LOCATION) " & _
                " AND (?P_FROM_USER = '' OR MH.OLD_USER = ?P_FROM_USER) " & _
                " AND (?P_TO_USER = '' OR MH.NEW_USER = ?P_TO_USER) " & _
                " AND (?P_TRANS_DATE = '' OR MH.TRANSFER_DATE = ?P_TRANS_DATE) " & _
                " AND (?P_SUBMIT_USER = '' OR MH.USER_ID = ?P_SUBMIT_USER) " & _
                " ORDER BY MH.ASSET_CODE ASC "
            ' Fills AR003_MySQL_DataTable from the query above.
            Dim rpt As New mysqlReportDS
            Dim rptAdaptor As New AR003_MySQL

            Dim rptf As New reportFormForMySQL(rptAdaptor, "AR003_MySQL", "Asset Movement Report", mnuAR003, sql, rpt.AR003_MySQL_DataTable)
            mnuAR003.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' Runs CLEAR_DATABASE only after Yes. It uses the field connections and sets their string from
    ''' the log-in's settings, since main_Load runs before the log-in.
    ''' </summary>
    Private Sub mnuClearDB_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuClearDB.ItemClick
        Dim msg As String = ""
        msg = "** ข้อควรระวัง!! ** หากยืนยันคำสั่งนี้จะเป็นการลบข้อมูลทรัพย์สินและข้อมูลที่เกี่ยวข้องอื่นๆทั้งหมด " & vbNewLine & _
                "                ยกเว้นข้อมูลผู้ใช้งานทรัพย์สินและข้อมูลผู้ใช้ระบบ  ต้องการยืนยันคำสั่งดังกล่าวหรือไม่?"
        ' Thai warning text: every asset record and related data is deleted, except asset users
        ' and system users. Nothing runs unless the user answers Yes.
        Dim t As DialogResult = MessageBox.Show(msg, "คำเตือน!!", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        ' DialogResult.Yes and MsgBoxResult.Yes have the same underlying value, so this comparison
        ' matches a Yes click.
        If t = MsgBoxResult.Yes Then
            Dim r As Boolean = False
            ' Chooses the provider with the same exact "SQL Server" test used elsewhere in this
            ' form.
            If My.Settings.selectedServer = "SQL Server" Then
                sqlconn.ConnectionString = d.getSqlConnectionString
                sqlconn.Open()
                ' The stored procedure runs inside one transaction, so on failure its changes are
                ' rolled back together.
                Dim tran As SqlTransaction = sqlconn.BeginTransaction
                Try
                    Dim cmd As SqlCommand = sqlconn.CreateCommand
                    ' SQL Server accepts the procedure name in brackets. The MySQL branch passes
                    ' the bare name.
                    cmd.CommandText = "[CLEAR_DATABASE]"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                    ' Committing inside Try means that any exception, including one from Commit,
                    ' reaches the Rollback in Catch.
                    tran.Commit()
                    r = True
                Catch ex As Exception
                    tran.Rollback()
                    r = False
                    g.sendError(ex.Message)
                Finally
                    sqlconn.Close()
                End Try
            Else
                mysqlconn.ConnectionString = d.getSqlConnectionString
                mysqlconn.Open()
                Dim tran As MySqlTransaction = mysqlconn.BeginTransaction
                Try
                    Dim cmd As MySqlCommand = mysqlconn.CreateCommand
                    ' CommandType.StoredProcedure makes MySQL Connector call CLEAR_DATABASE as a
                    ' procedure rather than run the name as SQL text.
                    cmd.CommandText = "CLEAR_DATABASE"
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.Transaction = tran
                    cmd.ExecuteNonQuery()
                    tran.Commit()
                    r = True
                Catch ex As Exception
                    tran.Rollback()
                    r = False
                    g.sendError(ex.Message)
                Finally
                    mysqlconn.Close()
                End Try
            End If
            ' The success message asks the user to restart the program. It appears only when the
            ' commit succeeded.
            If r Then
                g.sendOK("ข้อมูลทั้งหมดถูกลบเรียบร้อยแล้ว  กรุณาเริ่มโปรแกรมใหม่อีกครั้ง")
            End If
        End If
    End Sub

    Private Sub mnuSP03_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSP03.ItemClick
        Dim f As New SP03
        f.MdiParent = Me
        mnuSP03.Enabled = False
        f.Show()
    End Sub

    ''' <summary>
    ''' Depreciation report for one chosen year: a report object for SQL Server, or query text for
    ''' MySQL.
    ''' </summary>
    Private Sub mnuAR004_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR004.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR004
            Dim rptf As New reportForm(rpt, "AR004", "Asset Depreciation Report", mnuAR004)
            mnuAR004.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        Else

            Dim sql As String
            ' Unlike AR001 to AR003, the filters here use 'ALL' to switch them off instead of an
            ' empty string. P_DEPRE_YEAR is required, because the WHERE clause on ADH.DEPRE_YEAR
            ' drops items with no history row for that year. P_LANG = 'TH' picks the Thai model
            ' and header names. AFTER_DEPRE is CAL_PRICE minus GET_PRE_DEPRE, and
            ' AFTER_DEPRE_THIS_YEAR also subtracts ALL_DEPRE: with 10000, 2000 and 1000 these give
            ' 8000 and 7000.
            sql = "SELECT DATE_FORMAT(AI.BUY_DATE, '%d/%m/%Y') BUY_DATE, " & _
                " AI.ASSET_CODE, " & _
                " AI.OLD_ASSET_CODE, " & _
                " CASE WHEN ?P_LANG = 'TH' THEN AI.MODEL_THA " & _
                " ELSE AI.MODEL_ENG END ASSET_NAME, " & _
                " AI.CAL_PRICE ASSET_PRICE, " & _
                " (SELECT (AI.CAL_PRICE) - GET_PRE_DEPRE(AI.ASSET_CODE, ?P_DEPRE_YEAR)) AFTER_DEPRE, " & _
                " ADH.JAN_DEPRE, ADH.FEB_DEPRE, ADH.MAR_DEPRE, ADH.APR_DEPRE, ADH.MAY_DEPRE, ADH.JUN_DEPRE, " & _
                " ADH.JUL_DEPRE, ADH.AUG_DEPRE, ADH.SEP_DEPRE, ADH.OCT_DEPRE, ADH.NOV_DEPRE, ADH.DEC_DEPRE, " & _
                " ADH.ALL_DEPRE TOTAL_DEPRE_THIS_YEAR, " & _
                " (SELECT (AI.CAL_PRICE) - GET_PRE_DEPRE(AI.ASSET_CODE, " & _
                " ?P_DEPRE_YEAR) - (ADH.ALL_DEPRE)) AFTER_DEPRE_THIS_YEAR, " & _
                " CASE WHEN ?P_ASSET_TYPE <> 'ALL' THEN ( " & _
                " CASE WHEN ?P_LANG = 'TH' THEN (SELECT ATYPE.TYPE_NAME_THA FROM ASSET_TYPE ATYPE WHERE ATYPE.TYPE_ID = ?P_ASSET_TYPE) " & _
                " ELSE (SELECT ATYPE.TYPE_NAME_ENG FROM ASSET_TYPE ATYPE WHERE ATYPE.TYPE_ID = ?P_ASSET_TYPE) END " & _
                " ) " & _
                " ELSE (CASE WHEN ?P_LANG = 'TH' THEN 'ทั้งหมด' ELSE 'All Type' END) END HEADER_ASSET_TYPE, " & _
                " CASE WHEN ?P_ASSET_GROUP <> 'ALL' THEN ( " & _
                " CASE WHEN ?P_LANG = 'TH' THEN (SELECT AGROUP.GROUP_NAME_THA FROM ASSET_GROUP AGROUP WHERE AGROUP.GROUP_ID = ?P_ASSET_GROUP) " & _
                " ELSE (SELECT AGROUP.GROUP_NAME_ENG FROM ASSET_GROUP AGROUP WHERE AGROUP.GROUP_ID = ?P_ASSET_GROUP) END " & _
                " )  " & _
                " ELSE (CASE WHEN ?P_LANG = 'TH' THEN 'ทั้งหมด' ELSE 'All Group' END) END HEADER_ASSET_GROUP " & _
                " FROM ASSET_ITEM AI LEFT JOIN ASSET_DEPRE_HISTORY ADH ON AI.ASSET_CODE = ADH.ASSET_CODE " & _
                " WHERE ADH.DEPRE_YEAR =  ?P_DEPRE_YEAR " & _
                " AND (( ?P_ASSET_GROUP = 'ALL') OR (AI.ASSET_GROUP =  ?P_ASSET_GROUP)) " & _
                " AND (( ?P_ASSET_TYPE = 'ALL') OR (AI.ASSET_TYPE =  ?P_ASSET_TYPE)) " & _
                " ORDER BY AI.ASSET_CODE ASC "

            ' Fills AR004_MySQL_DataTable, whose columns must follow the query's aliases.
            Dim rpt As New mysqlReportDS
            Dim rptAdaptor As New AR004_MySQL

            Dim rptf As New reportFormForMySQL(rptAdaptor, "AR004_MySQL", "Asset Depreciation Report", mnuAR004, sql, rpt.AR004_MySQL_DataTable)
            mnuAR004.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' This report exists only for SQL Server. With any other server setting a click does nothing,
    ''' and the item stays enabled.
    ''' </summary>
    Private Sub mnuAR005_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR005.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR005
            Dim rptf As New reportForm(rpt, "AR005", "Asset Depreciation Report", mnuAR005)
            mnuAR005.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' Like AR005, this report is available only when the server setting is exactly "SQL Server".
    ''' </summary>
    Private Sub mnuAR006_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR006.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR006
            Dim rptf As New reportForm(rpt, "AR006", "New Asset Report", mnuAR006)
            mnuAR006.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' This report opens only under SQL Server. Other settings leave the click without effect.
    ''' </summary>
    Private Sub mnuAR007_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR007.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR007
            Dim rptf As New reportForm(rpt, "AR007", "Asset Depreciation Report", mnuAR007)
            mnuAR007.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' This report is available only under SQL Server.
    ''' </summary>
    Private Sub mnuAR004B_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAR004B.ItemClick
        If My.Settings.selectedServer = "SQL Server" Then
            Dim rpt As New AR004B
            Dim rptf As New reportForm(rpt, "AR004B", "Asset Depreciation Report (before specified year)", mnuAR004B)
            mnuAR004B.Enabled = False
            rptf.MdiParent = Me
            rptf.Show()
        End If
    End Sub

    ''' <summary>
    ''' The AST screens open directly as MDI children, without reportForm and without a server
    ''' check. Any database choice is left to the form itself.
    ''' </summary>
    Private Sub mnuAST01_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST01.ItemClick
        Dim rpt As New AST01
        mnuAST01.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    ''' <summary>
    ''' Follows the same pattern as AST01: its own menu item is disabled while the child form is
    ''' open.
    ''' </summary>
    Private Sub mnuAST01_OFFLINE_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST01_OFFLINE.ItemClick
        Dim rpt As New AST01_OFFLINE
        mnuAST01_OFFLINE.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST02_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST02.ItemClick
        Dim rpt As New AST02
        mnuAST02.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST03_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST03.ItemClick
        Dim rpt As New AST03
        mnuAST03.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST04_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST04.ItemClick
        Dim rpt As New AST04
        mnuAST04.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST05_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST05.ItemClick
        Dim rpt As New AST05
        mnuAST05.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST06_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST06.ItemClick
        Dim rpt As New AST06
        mnuAST06.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST07_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST07.ItemClick
        Dim rpt As New AST07
        mnuAST07.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub

    Private Sub mnuAST08_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuAST08.ItemClick
        Dim rpt As New AST08
        mnuAST08.Enabled = False
        rpt.MdiParent = Me
        rpt.Show()
    End Sub
End Class
