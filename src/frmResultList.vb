' Builds and prints a competition's result reports from this form. The report engine pulls values
' through two paths. The AutoDefineNewPage handler registers scalar variables from My.Settings,
' from logo files and from the tabRac, tabRns and tabCom tables. Each print button sets a DataSet
' as the engine's DataSource and then prints or opens the designer. Three radio buttons (rbtAll,
' rbtW, rbtM) choose the gender filter for both the SQL and the variables, and chkDesign switches
' every button from printing into designing the same .lst project.
Imports System.IO
Imports System.Data.OleDb
''' <summary>
''' Form state shared by every handler: LabelEngine holds the current DataSource and variables,
''' llpcPrintResultList shows the preview file the last print wrote, and the rbtAll/rbtW/rbtM
''' options plus chkDesign are read again on every click rather than cached.
''' </summary>
Public Class frmResultList
    ''' <summary>
    ''' Runs once when the form opens; the discipline is read from settings at that moment, so a
    ''' later change to My.Settings.strDisc does not update the title until the form is reopened.
    ''' </summary>
    Private Sub frmResultList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Change Title
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
    End Sub

    ''' <summary>
    ''' The engine raises this while it defines a page, so every variable below is rebuilt from
    ''' current settings and database contents on each print or design call. Nothing is cached on
    ''' the form. Variable names are grouped by prefix (SpoRes., PenaltyCalculation.) and the report
    ''' templates address them by these exact strings, so renaming one here breaks any template that
    ''' uses the old name.
    ''' </summary>
    Private Sub LabelEngine_AutoDefineNewPage(sender As Object, e As combit.ListLabel22.AutoDefineNewPageEventArgs) Handles LabelEngine.AutoDefineNewPage
        ' Run flags are passed as stored booleans, so a template can show or hide run-2 and run-3
        ' columns without querying the database.
        LabelEngine.Variables.Add("SpoRes.Discipline", My.Settings.strDisc)
        LabelEngine.Variables.Add("SpoRes.PreparedRun2", My.Settings.blnRun2)
        LabelEngine.Variables.Add("SpoRes.PreparedRun3", My.Settings.blnRun3)

        ' Layout margins and logo sizes come straight from settings as numbers, which lets the
        ' template size its header, footer and side logo areas without code changes.
        LabelEngine.Variables.Add("SpoRes.TopBorder", My.Settings.intTopBorder)
        LabelEngine.Variables.Add("SpoRes.TopLogoHeight", My.Settings.intTopLogoHeight)
        LabelEngine.Variables.Add("SpoRes.LeftLogoWidth", My.Settings.intLeftLogoWidth)
        LabelEngine.Variables.Add("SpoRes.RightLeftLogoHeight", My.Settings.intRightLeftLogoHeight)
        LabelEngine.Variables.Add("SpoRes.RightLogoWidth", My.Settings.intRightLogoWidth)
        LabelEngine.Variables.Add("SpoRes.BottomLogoHeight", My.Settings.intBottomLogoHeight)
        LabelEngine.Variables.Add("SpoRes.BottomBorder", My.Settings.intBottomBorder)

        ' Exactly one gender branch supplies the penalty inputs. The M and W branches register the
        ' same variable names from gender-specific settings, so a template can always read
        ' PenaltyCalculation.Best5Start and get the value for the selected gender.
        If rbtM.Checked = True Then
            LabelEngine.Variables.Add("PenaltyCalculation.FValue", My.Settings.dblFValue)
            LabelEngine.Variables.Add("PenaltyCalculation.ZValue", My.Settings.dblZValue)
            LabelEngine.Variables.Add("PenaltyCalculation.Adder", My.Settings.dblAdder)
            LabelEngine.Variables.Add("PenaltyCalculation.Best5Start", My.Settings.dblBest5StartM)
            LabelEngine.Variables.Add("PenaltyCalculation.Best5Fin", My.Settings.dblBest5FinM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyCalculation", My.Settings.dblPenCalculationM)
            LabelEngine.Variables.Add("PenaltyCalculation.RacePoints", My.Settings.dblPtsRaceM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyCalculated", My.Settings.dblPenCalculatedM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyISCalculated", My.Settings.blnPenCalcM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyApplied", My.Settings.dblPenApplM)
            ' PenaltyApplied mirrors the selected gender, while PenaltyAppliedM and
            ' PenaltyAppliedW are always both present. A template can therefore print either
            ' gender's applied penalty no matter which option is checked; in the W branch
            ' PenaltyApplied equals dblPenApplW.
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedM", My.Settings.dblPenApplM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedW", My.Settings.dblPenApplW)
            ' Gender is a literal "M" or "W" here; in the all-genders case no Gender variable is
            ' registered at all.
            LabelEngine.Variables.Add("PenaltyCalculation.Gender", "M")
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyMax", My.Settings.strPenaltyMaxM)
        ElseIf rbtW.Checked = True Then
            LabelEngine.Variables.Add("PenaltyCalculation.FValue", My.Settings.dblFValue)
            LabelEngine.Variables.Add("PenaltyCalculation.ZValue", My.Settings.dblZValue)
            LabelEngine.Variables.Add("PenaltyCalculation.Adder", My.Settings.dblAdder)
            LabelEngine.Variables.Add("PenaltyCalculation.Best5Start", My.Settings.dblBest5StartW)
            LabelEngine.Variables.Add("PenaltyCalculation.Best5Fin", My.Settings.dblBest5FinW)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyCalculation", My.Settings.dblPenCalculationW)
            LabelEngine.Variables.Add("PenaltyCalculation.RacePoints", My.Settings.dblPtsRaceW)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyCalculated", My.Settings.dblPenCalculatedW)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyISCalculated", My.Settings.blnPenCalcW)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedM", My.Settings.dblPenApplM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyApplied", My.Settings.dblPenApplW)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedW", My.Settings.dblPenApplW)
            LabelEngine.Variables.Add("PenaltyCalculation.Gender", "W")
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyMax", My.Settings.strPenaltyMaxW)
        ElseIf rbtAll.Checked = True Then
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyISCalculated", My.Settings.blnPenCalcM)
            LabelEngine.Variables.Add("PenaltyCalculation.FValue", My.Settings.dblFValue)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedM", My.Settings.dblPenApplM)
            LabelEngine.Variables.Add("PenaltyCalculation.PenaltyAppliedW", My.Settings.dblPenApplW)
        End If

        ' Each logo is passed as a Bitmap when its configured path exists, or as an empty string
        ' otherwise. The variable is therefore always defined, and a template can test for empty
        ' instead of failing on an unknown name. The Bitmap is opened from the file on every page
        ' definition.
        If File.Exists(My.Settings.strTopLogo) Then
            LabelEngine.Variables.Add("SpoRes.TopLogo", New Bitmap(My.Settings.strTopLogo))
        Else
            LabelEngine.Variables.Add("SpoRes.TopLogo", "")
        End If
        If File.Exists(My.Settings.strLeftLogo) Then
            LabelEngine.Variables.Add("SpoRes.LeftLogo", New Bitmap(My.Settings.strLeftLogo))
        Else
            LabelEngine.Variables.Add("SpoRes.LeftLogo", "")
        End If
        If File.Exists(My.Settings.strRightLogo) Then
            LabelEngine.Variables.Add("SpoRes.RightLogo", New Bitmap(My.Settings.strRightLogo))
        Else
            LabelEngine.Variables.Add("SpoRes.RightLogo", "")
        End If
        If File.Exists(My.Settings.strBottomLogo) Then
            LabelEngine.Variables.Add("SpoRes.BottomLogo", New Bitmap(My.Settings.strBottomLogo))
        Else
            LabelEngine.Variables.Add("SpoRes.BottomLogo", "")
        End If

        ' Passes an explicit True or False, so a null or unset setting still produces a defined
        ' boolean variable for alternating row shading.
        If My.Settings.blnZebraDesign = True Then
            LabelEngine.Variables.Add("SpoRes.ZebraDesign", True)
        Else
            LabelEngine.Variables.Add("SpoRes.ZebraDesign", False)
        End If

        'Race
        LabelEngine.AddVarsToFields = True
        ' One connection object is reused for every query in this handler. It comes from
        ' Database.getConn and is only dropped at the end, not reused across handlers.
        Dim Conn As OleDbConnection = Database.getConn()
        Dim tbl As DataTable
        Dim SQL As String = "SELECT * FROM tabRac"
        tbl = Database.getDatas(SQL, Conn)
        ' Only the first tabRac row is used, so the race header assumes at least one row; an empty
        ' table makes Rows(0) throw. Each column becomes SpoRes.Race.<column> as text, e.g. a
        ' column named txtPlace yields SpoRes.Race.txtPlace.
        Dim dr As DataRow = tbl.Rows(0)
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Race." & col.ColumnName, dr(col).ToString)
        Next

        'Run1
        SQL = "SELECT * FROM tabRns"
        ' tabRns is read once and its rows are taken by position: row 0 for Run1, row 1 for Run2,
        ' row 2 for Run3. The table must hold at least three rows, and their order as returned
        ' decides which run each row describes, because the query has no ORDER BY.
        tbl = Database.getDatas(SQL, Conn)
        ' All values are converted with ToString, so numbers and dates reach the template as text
        ' formatted with the current culture, and DBNull becomes an empty string.
        dr = tbl.Rows(0)
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Run1." & col.ColumnName, dr(col).ToString)
        Next
        'Run2
        dr = tbl.Rows(1)
        ' Same columns as Run1 but from the second row, giving SpoRes.Run2.<column>; the variables
        ' are registered even when run 2 is not prepared.
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Run2." & col.ColumnName, dr(col).ToString)
        Next
        'Run3
        dr = tbl.Rows(2)
        ' Third row gives SpoRes.Run3.<column>. A race set up with only two runs' rows would fail
        ' here with an index error before any print happens.
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Run3." & col.ColumnName, dr(col).ToString)
        Next


        'Total Number Competitors

        If rbtAll.Checked = True Then
            ' Competitor totals come from row counts of whole result sets. CompCount is the number
            ' of tabCom rows, and NatCount is the number of distinct txtNat values; e.g. 12
            ' competitors from 4 nations give 12 and 4.
            tbl = Database.getDatas("SELECT * FROM tabCom", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.CompCount", tbl.Rows.Count)
            tbl = Database.getDatas("SELECT DISTINCT txtNat FROM tabCom", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NatCount", tbl.Rows.Count)
            'Run1
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS1'"
            ' Each status count is a separate query on txtStatusT matched against an exact code
            ' such as 'NPS1'. A competitor is counted under whatever single code that column
            ' currently holds, so each competitor falls into at most one of these buckets.
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS1'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF1'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ1'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ1", tbl.Rows.Count)
            'Run2
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNQ2'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNQ2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS2'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS2'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF2'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ2'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ2", tbl.Rows.Count)
        ElseIf rbtW.Checked = True Then
            ' Same eleven counts as the all-genders branch, each with an added txtSex = 'W'
            ' filter, so the totals only describe the women's field.
            tbl = Database.getDatas("SELECT * FROM tabCom WHERE txtSex = 'W'", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.CompCount", tbl.Rows.Count)
            tbl = Database.getDatas("SELECT DISTINCT txtNat FROM tabCom WHERE txtSex = 'W'", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NatCount", tbl.Rows.Count)
            'Run1
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS1' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS1' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF1' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ1' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ1", tbl.Rows.Count)
            'Run2
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNQ2' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNQ2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS2' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS2' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF2' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ2' AND txtSex = 'W'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ2", tbl.Rows.Count)
        ElseIf rbtM.Checked = True Then
            ' Men's variant of the counts, filtered on txtSex = 'M'. If no gender option is
            ' checked, no count variables are registered at all.
            tbl = Database.getDatas("SELECT * FROM tabCom WHERE txtSex = 'M'", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.CompCount", tbl.Rows.Count)
            tbl = Database.getDatas("SELECT DISTINCT txtNat FROM tabCom WHERE txtSex = 'M'", Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NatCount", tbl.Rows.Count)
            'Run1
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS1' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS1' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF1' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF1", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ1' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ1", tbl.Rows.Count)
            'Run2
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNQ2' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNQ2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'NPS2' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.NPS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNS2' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNS2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DNF2' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DNF2", tbl.Rows.Count)
            SQL = "SELECT * FROM tabCom WHERE txtStatusT = 'DSQ2' AND txtSex = 'M'"
            tbl = Database.getDatas(SQL, Conn)
            LabelEngine.Variables.Add("SpoRes.Competitors.DSQ2", tbl.Rows.Count)
        End If

        ' Only the local reference is cleared here; the connection's lifetime otherwise depends on
        ' Database.getConn.
        Conn = Nothing
    End Sub
    ''' <summary>
    ''' Run-1 result list, wired to btnRL1RunWM. The competitor query joins last and first name into
    ''' a Name column, e.g. "X" and "Y" give "X Y". It excludes anyone whose run-1 status is still
    ''' PRE1 or START1, so finished, disqualified and not-started entries all appear.
    ''' </summary>
    Private Sub btnRL1Run_Click(sender As Object, e As EventArgs) Handles btnRL1RunWM.Click
        ' Sorting is by numR1Sort first, then women before men (txtSex DESC puts 'W' ahead of
        ' 'M'), then category, run-1 rank, and highest bib first as the last tiebreak. If no
        ' option is checked, DataSource keeps whatever the previous button set.
        If rbtAll.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
        ElseIf rbtW.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
        ElseIf rbtM.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
        End If

        ' Printing and designing share the same .lst path, so a layout saved in the designer is
        ' the one used by the next print of this list.
        If chkDesign.Checked = False Then
            ' Clearing export options first keeps settings left over from an earlier print on this
            ' shared engine from carrying into this one.
            LabelEngine.ExportOptions.Clear()
            ' The preview output file is set per report, so each list writes its own .ll file
            ' under PRINT instead of overwriting the others.
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-1Run.ll")
            ' The preview control is detached from the file before the print rewrites it, and
            ' pointed back at it afterwards so it shows the fresh output.
            llpcPrintResultList.FileName = ""

            ' The print mode is passed as a raw number cast to the enum. The False argument is
            ' passed unchanged to every Print call in this form.
            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-1Run.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-1Run.ll"
        Else
            ' The designer is opened with English UI on every call, regardless of the system
            ' language.
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-1Run.lst")
        End If
    End Sub

    Private Sub btnRL2Run_Click(sender As Object, e As EventArgs) Handles btnRL2Run.Click
        ' Guarded by blnPreRun2. Note this is a different setting from blnRun2, which the page
        ' handler passes to the template as PreparedRun2.
        If My.Settings.blnPreRun2 = False Then
            MessageBox.Show("2nd Run Is Not prepared!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The wait cursor is set only around this run-2 print; if Print or Design throws, the
        ' reset below is skipped.
        Application.UseWaitCursor = True
        If rbtAll.Checked = True Then
            ' Same shape as the run-1 list but using the run-2 status, sort and rank columns
            ' (txtStatus2, numR2Sort, numT2R).
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
        ElseIf rbtW.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
        ElseIf rbtM.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
        End If

        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-2Run.ll")
            llpcPrintResultList.FileName = ""

            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-2Run.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-2Run.ll"
        Else
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-2Run.lst")
        End If
        Application.UseWaitCursor = False
    End Sub

    ''' <summary>
    ''' The run-3 list ignores the gender options entirely and always lists every competitor.
    ''' </summary>
    Private Sub btnRL3Run_Click(sender As Object, e As EventArgs) Handles btnRL3Run.Click
        If My.Settings.blnPreRun3 = False Then
            MessageBox.Show("3rd Run is not prepared!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Unlike runs 1 and 2, the run-3 sort has no gender or category keys: rank order
        ' numR3Sort, then numT3R, then bib descending.
        LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus3 <> 'PRE3' AND txtStatus3 <> 'START3' ORDER BY numR3Sort, numT3R, numBIB DESC")

        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-3Run.ll")
            llpcPrintResultList.FileName = ""

            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-3Run.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-3Run.ll"
        Else
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-3Run.lst")
        End If
    End Sub

    ''' <summary>
    ''' Official list. It picks the run-based query from the run flags, checking blnRun3 first, then
    ''' blnRun2, and otherwise using run 1.
    ''' </summary>
    Private Sub btnRLOfficial_Click(sender As Object, e As EventArgs) Handles btnRLOfficial.Click
        ' When blnRun3 is True this branch does nothing, so neither the DataSource nor the preview
        ' changes.
        If My.Settings.blnRun3 = True Then
        ElseIf My.Settings.blnRun2 = True Then
            ' With two runs the official list uses exactly the run-2 queries and sort order, but
            ' prints the ResultList-Off2 project, so its layout can differ from the plain run-2
            ' list.
            If rbtAll.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
            ElseIf rbtW.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
            ElseIf rbtM.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus2 <> 'PRE2' AND txtStatus2 <> 'START2' ORDER BY numR2Sort, txtSex DESC, txtCat, numT2R, numBIB DESC")
            End If

            If chkDesign.Checked = False Then
                LabelEngine.ExportOptions.Clear()
                LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-Off2.ll")
                llpcPrintResultList.FileName = ""

                LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-Off2.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
                llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-Off2.ll"
            Else
                LabelEngine.Language = combit.ListLabel22.LlLanguage.English
                LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-Off2.lst")
            End If
        Else
            ' Fallback for one run: run-1 queries written to the ResultList-Off1 project and
            ' preview file.
            If rbtAll.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
            ElseIf rbtW.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
            ElseIf rbtM.Checked = True Then
                LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus1 <> 'PRE1' AND txtStatus1 <> 'START1' ORDER BY numR1Sort, txtSex DESC, txtCat, numT1R, numBIB DESC")
            End If

            If chkDesign.Checked = False Then
                LabelEngine.ExportOptions.Clear()
                LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-Off1.ll")
                llpcPrintResultList.FileName = ""

                LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-Off1.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
                llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-Off1.ll"
            Else
                LabelEngine.Language = combit.ListLabel22.LlLanguage.English
                LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-Off1.lst")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the penalty calculation from a saved XML file rather than from the database. It
    ''' requires a specific gender, and both the gender's calculated flag and the file
    ''' PenaltyCalculation&lt;M|W&gt;.xml under Data must be present.
    ''' </summary>
    Private Sub btnRLPenaltyCalculation_Click(sender As Object, e As EventArgs) Handles btnRLPenaltyCalculation.Click
        ' The outer DataSet is named "PenaltyCalculation" and receives the two derived tables; dst
        ' only holds the raw XML and is not given to the engine.
        Dim DSPC As DataSet = New DataSet("PenaltyCalculation")
        Dim dst As DataSet = New DataSet
        Dim dtb As DataTable = New DataTable
        Dim dvMenPointsStart As DataView
        Dim dvMenPointsFin As DataView
        Dim Gender As String = ""

        ' A per-gender report cannot be built for all genders, so this case only shows a hint and
        ' leaves the DataSource untouched.
        If rbtAll.Checked = True Then
            MessageBox.Show("Please select a gender from which you want to print the Penalty-Calculation!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If rbtM.Checked = True Then
                Gender = "M"
                ' The file name is built from Gender, e.g. "M" gives Data\PenaltyCalculationM.xml.
                ' Because Or evaluates both sides, File.Exists runs even when the flag is already
                ' False.
                If My.Settings.blnPenCalcM = False Or File.Exists(Application.StartupPath & "\Data\" & "PenaltyCalculation" & Gender & ".xml") = False Then
                    MessageBox.Show("There is NO Men-Penalty calculated!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            ElseIf rbtW.Checked = True Then
                Gender = "W"
                If My.Settings.blnPenCalcW = False Or File.Exists(Application.StartupPath & "\Data\" & "PenaltyCalculation" & Gender & ".xml") = False Then
                    MessageBox.Show("There is NO Women-Penalty calculated!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If

            ' Only the first table in the XML is used; the code assumes it carries the Best10FIN,
            ' Best5Start and PointAct columns that the filters below reference.
            dst.ReadXml(Application.StartupPath & "\Data\" & "PenaltyCalculation" & Gender & ".xml")
            dtb = dst.Tables(0)
            dvMenPointsStart = New DataView(dtb)
            dvMenPointsFin = New DataView(dtb)

            ' Two views over the same table split the rows by their boolean flags. A row marked in
            ' both columns appears in both derived tables.
            dvMenPointsFin.RowFilter = "Best10FIN = True"
            dvMenPointsStart.RowFilter = "Best5Start = True"
            ' Only the start list is sorted, ascending by PointAct; the finish view keeps the XML
            ' row order.
            dvMenPointsStart.Sort = "PointAct"
            ' ToTable copies the filtered rows into new tables named Best10Fin and Best5Start,
            ' which are the table names the template sees. For example, 30 rows with 10 flagged
            ' Best10FIN yield a 10-row Best10Fin table.
            Dim dtbFIN As DataTable = dvMenPointsFin.ToTable("Best10Fin")
            Dim dtbStart As DataTable = dvMenPointsStart.ToTable("Best5Start")

            DSPC.Tables.Add(dtbFIN)
            DSPC.Tables.Add(dtbStart)

            ' Unlike the other buttons, this DataSource has no Competitors or Race tables, only
            ' the two penalty tables.
            LabelEngine.DataSource = DSPC

            If chkDesign.Checked = False Then
                LabelEngine.ExportOptions.Clear()
                LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\PenaltyCalculation.ll")
                llpcPrintResultList.FileName = ""
                LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\PenaltyCalculation.lst",
                    False, CType(513, combit.ListLabel22.LlPrintMode))
                llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\PenaltyCalculation.ll"
            Else
                LabelEngine.Language = combit.ListLabel22.LlLanguage.English
                LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\PenaltyCalculation.lst")
            End If

        End If
    End Sub


    ''' <summary>
    ''' Real-time list for run 1: only competitors whose run-1 status is exactly OK1, ordered by
    ''' numR1FTr ascending. Non-finishers and disqualified entries are left out, unlike the regular
    ''' run-1 list.
    ''' </summary>
    Private Sub btnRLRealTime1_Click(sender As Object, e As EventArgs) Handles btnRLRealTime1.Click
        If rbtAll.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus1 = 'OK1' ORDER BY numR1FTr")
        ElseIf rbtW.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus1 = 'OK1' ORDER BY numR1FTr")
        ElseIf rbtM.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus1 = 'OK1' ORDER BY numR1FTr")
        End If

        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-RealTime1.ll")
            llpcPrintResultList.FileName = ""

            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-RealTime1.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-RealTime1.ll"
        Else
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-RealTime1.lst")
        End If
    End Sub

    ''' <summary>
    ''' Run-2 counterpart of the real-time list, using OK2 and numR2FTr with the same gender
    ''' options.
    ''' </summary>
    Private Sub btnRLRealTime2_Click(sender As Object, e As EventArgs) Handles btnRLRealTime2.Click
        If rbtAll.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtStatus2 = 'OK2' ORDER BY numR2FTr")
        ElseIf rbtW.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'W' AND txtStatus2 = 'OK2' ORDER BY numR2FTr")
        ElseIf rbtM.Checked = True Then
            LabelEngine.DataSource = GetLLSource("SELECT *, [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE txtSex = 'M' AND txtStatus2 = 'OK2' ORDER BY numR2FTr")
        End If

        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\ResultList-RealTime2.ll")
            llpcPrintResultList.FileName = ""

            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-RealTime2.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintResultList.FileName = Application.StartupPath & "\PRINT\ResultList-RealTime2.ll"
        Else
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\ResultList-RealTime2.lst")
        End If
    End Sub

    ''' <summary>
    ''' Builds the DataSet used by every list button except the penalty report. Table 0 is the
    ''' caller's competitor query and table 1 is the race data, each opened through Database.getConn
    ''' and Database.getDatas.
    ''' </summary>
    Public Function GetLLSource(sSQL As String) As DataSet

        'LL DataSet
        Dim Conn As OleDbConnection = Database.getConn()
        Dim dst As DataSet = New DataSet
        'Result List
        Dim tbl As DataTable
        ' The caller's SQL runs unchanged, so any extra column it computes (such as Name) becomes
        ' a field of the Competitors table.
        tbl = Database.getDatas(sSQL, Conn)
        dst.Tables.Add(tbl)
        ' Tables are renamed after being added, so the names the template sees are fixed no matter
        ' what name getDatas gives them. The index order depends on the Add order above.
        dst.Tables(0).TableName = "Competitors"
        'Race
        sSQL = "SELECT * FROM tabRac"
        ' sSQL is reused for the race query; every row of tabRac is included here, unlike the page
        ' handler, which reads only row 0.
        tbl = Database.getDatas(sSQL, Conn)
        dst.Tables.Add(tbl)
        dst.Tables(1).TableName = "Race"

        ' The DataSet is returned and assigned to the engine by the caller; the connection
        ' obtained here is not kept.
        Return dst
    End Function
End Class
