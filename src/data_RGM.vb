''' <summary>
''' Shared logic for both forms: menu texts in two languages, shuffling the imported names into a
''' grid of groups, exporting that grid to Excel, and drawing a random number.
''' </summary>
Module data_RGM
    ''' <summary>
    ''' These language codes are stored in My.Settings.setting_languege. Any other stored value
    ''' matches neither branch in the subs below, so texts are left as they were.
    ''' </summary>
    Public Const Norwegian_L As Integer = 1
    ''' <summary>
    ''' The two codes differ, and every language test in this module is a plain If on one of them.
    ''' So for any stored value at most one language block runs, and a value that is neither code
    ''' leaves every text untouched.
    ''' </summary>
    Public Const English_L As Integer = 2

    ''' <summary>
    ''' Sets every menu and context menu tooltip on both forms. The count item's text embeds
    ''' count_teaam, so this must run again whenever count_teaam changes for the tooltip to stay
    ''' current.
    ''' </summary>
    Public Sub Change_languege_tooltiptext()
        ' Each main menu item (menu_) has a context menu counterpart (cmenu_) for the same
        ' command, and both are set in this block. A new menu item therefore needs a line here, in
        ' the English block below, and in both blocks of Change_languege.
        If My.Settings.setting_languege = Norwegian_L Then
            ' These are plain property assignments, so running this sub again just overwrites the
            ' earlier strings with those of the current language.
            Import_form.menu_if.ToolTipText = "Import fra Excel eller txt fil"
            ' count_teaam + 1 is the number of grid columns the generators produce. A value of 0
            ' gives one column.
            Import_form.menu_count_group.ToolTipText = "Antall deltakere i groupper" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.menu_grg.ToolTipText = "Skap tilfeldige grupper"
            Import_form.menu_grn.ToolTipText = "Skap tifeldig tall (F1)"
            Import_form.menu_sef.ToolTipText = "Vis Eksport Skjema"
            Import_form.menu_search.ToolTipText = "Søk (CTR+S)"
            Import_form.menu_delete.ToolTipText = "Slett (CTR+D)"
            Import_form.menu_add.ToolTipText = "Legg til (CTR+W)"
            Import_form.menu_help.ToolTipText = "Hjelp (F3)"
            Import_form.menu_close_app.ToolTipText = "Luk App"
            Import_form.menu_s_languege.ToolTipText = "Språk"
            Import_form.menu_clear.ToolTipText = "Klar liste"
            Import_form.menu_h_help.ToolTipText = "Hjelp"
            Import_form.menu_l_about.ToolTipText = "Om"
            Import_form.menu_s_lef.ToolTipText = "Endre import skjema"

            ' These four items follow the same pattern as the ones above. There is no lookup
            ' table, so each string exists only on this line and on its Text counterpart in
            ' Change_languege.
            Import_form.menu_pick_random.ToolTipText = "Plukk tilfeldig fra list"
            Import_form.menu_setting.ToolTipText = "Innstilling"
            Import_form.menu_cnl.ToolTipText = "Opprett nummerliste"
            Import_form.menu_grm.ToolTipText = "Skap tilfeldige deltakere"

            ' The context menu block sets the same commands as the main menu block above, this
            ' time on the cmenu_ items.
            Import_form.cmenu_if.ToolTipText = "Import fra Excel or txt fil"
            ' This is the second tooltip that embeds the current count_teaam. Both are refreshed
            ' on every run of this sub, so they cannot disagree with each other after it returns.
            Import_form.cmenu_count_group.ToolTipText = "Antall deltakere i groupper" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.cmenu_grg.ToolTipText = "Skap tilfeldige grupper"
            Import_form.cmenu_grn.ToolTipText = "Skap tifeldig tall (F1)"
            Import_form.cmenu_sef.ToolTipText = "Vis eksport Skjema"
            Import_form.cmenu_search.ToolTipText = "Søk (CTR+S)"
            Import_form.cmenu_delete.ToolTipText = "Slett (CTR+D)"
            Import_form.cmenu_add.ToolTipText = "Legg til(CTR+W)"
            Import_form.cmenu_s_languege.ToolTipText = "Språk"
            Import_form.cmenu_help.ToolTipText = "Hjelp"
            Import_form.cmenu_close_app.ToolTipText = "Luk App"
            Import_form.cmenu_clear.ToolTipText = "Klar liste"
            Import_form.cmenu_h_help.ToolTipText = "Hjelp (F3)"
            Import_form.cmenu_h_about.ToolTipText = "Om"
            Import_form.cmenu_s_lef.ToolTipText = "Endre import skjema"
            Import_form.cmenu_pick_random.ToolTipText = "Plukk tilfeldig fra list"
            Import_form.cmenu_setting.ToolTipText = "Innstilling"
            Import_form.cmenu_cnl.ToolTipText = "Opprett nummerliste"
            Import_form.Cmenu_grm.ToolTipText = "Skap tilfeldige deltakere"

            ' Export_form's context menu hints are set from here as well, so that form follows the
            ' language setting even when it is not the form the user is working in.
            Export_form.cmenu_e_et.ToolTipText = "Eksport til ..."
            Export_form.cmenu_e_et_excel.ToolTipText = "Excel"
            Export_form.cmenu_e_et_txt.ToolTipText = "Txt"
            Export_form.cmenu_e_nrg.ToolTipText = "Skape nye tilfeldige grupper "
            Export_form.cmenu_e_sif.ToolTipText = "Vis import Skjema"
            Export_form.cmenu_e_search.ToolTipText = "Søk (CTR+S)"
            Export_form.cmenu_e_close_form.ToolTipText = "Luk eksport skjema"
            Export_form.cmenu_e_grm.ToolTipText = "Skap nye tilfeldige deltakere"
        End If
        ' The English block sets the same items as the Norwegian block above. Changing the stored
        ' code from 1 to 2 and calling this sub replaces every hint the Norwegian block had set.
        If My.Settings.setting_languege = English_L Then
            Import_form.menu_if.ToolTipText = "Import from Excel or txt file"
            ' This follows the same count rule as the Norwegian text. With count_teaam = 3 the
            ' hint ends in "(4)", which matches the four grid columns the generators then build.
            Import_form.menu_count_group.ToolTipText = "Count member in groups" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.menu_grg.ToolTipText = "Generate random groups"
            Import_form.menu_grn.ToolTipText = "Generate random number (F1)"
            Import_form.menu_sef.ToolTipText = "Show Export Form"
            Import_form.menu_search.ToolTipText = "Search (CTR+S)"
            Import_form.menu_delete.ToolTipText = "Delete (CTR+D)"
            Import_form.menu_add.ToolTipText = "Add (CTR+W)"
            Import_form.menu_help.ToolTipText = "Help"
            Import_form.menu_close_app.ToolTipText = "Close App"
            Import_form.menu_s_languege.ToolTipText = "Languege"
            Import_form.menu_clear.ToolTipText = "Clear list"
            Import_form.menu_h_help.ToolTipText = "Help (F3)"
            Import_form.menu_l_about.ToolTipText = "About"
            Import_form.menu_s_lef.ToolTipText = "Edit import list"

            ' These are the English hints for the pick, setting, number list and member commands,
            ' in the same order as the Norwegian block.
            Import_form.menu_pick_random.ToolTipText = "Pick random from list"
            Import_form.menu_setting.ToolTipText = "Setting"
            Import_form.menu_cnl.ToolTipText = "Create numbers list"
            Import_form.menu_grm.ToolTipText = "Generate random members"

            ' The context menu hints in English, item for item with the main menu block above.
            Import_form.cmenu_if.ToolTipText = "Import from Excel or txt file"
            Import_form.cmenu_count_group.ToolTipText = "Count member in groups" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.cmenu_grg.ToolTipText = "Generate random groups"
            Import_form.cmenu_grn.ToolTipText = "Generate random number (F1)"
            Import_form.cmenu_sef.ToolTipText = "Show Export Form"
            Import_form.cmenu_search.ToolTipText = "Search (CTR+S)"
            Import_form.cmenu_delete.ToolTipText = "Delete (CTR+D)"
            Import_form.cmenu_add.ToolTipText = "Add (CTR+W)"
            Import_form.cmenu_s_languege.ToolTipText = "Languege"
            Import_form.cmenu_help.ToolTipText = "Help"
            Import_form.cmenu_close_app.ToolTipText = "Close App"
            Import_form.menu_s_languege.ToolTipText = "Languege"
            Import_form.cmenu_clear.ToolTipText = "Clear list"
            Import_form.cmenu_h_help.ToolTipText = "Help (F3)"
            Import_form.cmenu_h_about.ToolTipText = "About"
            Import_form.cmenu_s_lef.ToolTipText = "Edit import list"
            Import_form.cmenu_pick_random.ToolTipText = "Pick random from List"
            Import_form.cmenu_setting.ToolTipText = "Setting"
            Import_form.cmenu_cnl.ToolTipText = "Create numbers list"
            Import_form.Cmenu_grm.ToolTipText = "Generate random members"

            ' The English hints for Export_form's context menu mirror the Norwegian Export_form
            ' block.
            Export_form.cmenu_e_et.ToolTipText = "Export to ..."
            Export_form.cmenu_e_et_excel.ToolTipText = "Excel"
            Export_form.cmenu_e_et_txt.ToolTipText = "Txt"
            Export_form.cmenu_e_nrg.ToolTipText = "New Generate Random groups"
            Export_form.cmenu_e_sif.ToolTipText = "Show import form"
            Export_form.cmenu_e_search.ToolTipText = "Search (CTR+S)"
            Export_form.cmenu_e_close_form.ToolTipText = "Close Export Form"
            Export_form.cmenu_e_grm.ToolTipText = "New Generate Random members"
        End If
    End Sub
    ''' <summary>
    ''' Sets the menu texts on both forms and the row count label for the stored language, then
    ''' refreshes the tooltips through Change_languege_tooltiptext.
    ''' </summary>
    Public Sub Change_languege()
        ' The visible Text is set on the same items whose tooltips Change_languege_tooltiptext
        ' sets, using the same strings. A wording change therefore usually touches four places:
        ' Text and tooltip, each in both languages.
        If My.Settings.setting_languege = Norwegian_L Then
            Import_form.menu_if.Text = "Import fra Excel eller txt fil"
            ' With count_teaam = 0 the menu reads "(1)", which is the one-column layout the
            ' generators build for that value.
            Import_form.menu_count_group.Text = "Antall deltakere i groupper" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.menu_grg.Text = "Skap tilfeldige grupper"

            Import_form.menu_grn.Text = "Skap tifeldig tall (F1)"
            Import_form.menu_sef.Text = "Vis Eksport Skjema"
            Import_form.menu_search.Text = "Søk (CTR+S)"
            Import_form.menu_delete.Text = "Slett (CTR+D)"
            Import_form.menu_add.Text = "Legg til (CTR+W)"
            Import_form.menu_help.Text = "Hjelp (F3)"
            Import_form.menu_close_app.Text = "Luk App"
            Import_form.menu_s_languege.Text = "Språk"
            Import_form.menu_clear.Text = "Klar liste"
            Import_form.menu_h_help.Text = "Hjelp"
            Import_form.menu_l_about.Text = "Om"
            Import_form.menu_s_lef.Text = "Endre import skjema"

            Import_form.menu_pick_random.Text = "Plukk tilfeldig fra list"
            Import_form.menu_setting.Text = "Innstilling"
            Import_form.menu_cnl.Text = "Opprett nummerliste"
            Import_form.menu_grm.Text = "Skap tilfeldige deltakere"

            ' These are the Norwegian labels shown when the context menu opens, set apart from the
            ' tooltips that Change_languege_tooltiptext writes.
            Import_form.cmenu_if.Text = "Import fra Excel or txt fil"
            Import_form.cmenu_count_group.Text = "Antall deltakere i groupper" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.cmenu_grg.Text = "Skap tilfeldige grupper"
            Import_form.cmenu_grn.Text = "Skap tifeldig tall (F1)"
            Import_form.cmenu_sef.Text = "Vis eksport Skjema"
            Import_form.cmenu_search.Text = "Søk (CTR+S)"
            Import_form.cmenu_delete.Text = "Slett (CTR+D)"
            Import_form.cmenu_add.Text = "Legg til(CTR+W)"
            Import_form.cmenu_s_languege.Text = "Språk"
            Import_form.cmenu_help.Text = "Hjelp"
            Import_form.cmenu_close_app.Text = "Luk App"
            Import_form.cmenu_clear.Text = "Klar liste"
            Import_form.cmenu_h_help.Text = "Hjelp (F3)"
            Import_form.cmenu_h_about.Text = "Om"
            Import_form.cmenu_s_lef.Text = "Endre import skjema"
            Import_form.cmenu_pick_random.Text = "Plukk tilfeldig fra list"
            Import_form.cmenu_setting.Text = "Innstilling"
            Import_form.cmenu_cnl.Text = "Opprett nummerliste"
            Import_form.Cmenu_grm.Text = "Skap tilfeldige deltakere"

            ' Export_form's context menu texts are set here too, so one call switches the language
            ' of both forms.
            Export_form.cmenu_e_et.Text = "Eksport til ..."
            Export_form.cmenu_e_et_excel.Text = "Excel"
            Export_form.cmenu_e_et_txt.Text = "Txt"
            Export_form.cmenu_e_nrg.Text = "Skape nye tilfeldige grupper "
            Export_form.cmenu_e_sif.Text = "Vis import Skjema"
            Export_form.cmenu_e_search.Text = "Søk (CTR+S)"
            Export_form.cmenu_e_close_form.Text = "Luk eksport skjema"
            Export_form.cmenu_e_grm.Text = "Skap nye tilfeldige deltakere"
        End If
        ' The English Text block mirrors the Norwegian one. For a stored value other than 1 or 2,
        ' neither block runs and the menus keep whatever text they had before.
        If My.Settings.setting_languege = English_L Then
            Import_form.menu_if.Text = "Import from Excel or txt file"
            ' Both the Text and the tooltip read count_teaam at the moment of the call, so an old
            ' count stays visible until one of the two subs runs again.
            Import_form.menu_count_group.Text = "Count member in groups" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.menu_grg.Text = "Generate random groups"
            Import_form.menu_grn.Text = "Generate random number (F1)"
            Import_form.menu_sef.Text = "Show Export Form"
            Import_form.menu_search.Text = "Search (CTR+S)"
            Import_form.menu_delete.Text = "Delete (CTR+D)"
            Import_form.menu_add.Text = "Add (CTR+W)"
            Import_form.menu_help.Text = "Help"
            Import_form.menu_close_app.Text = "Close App"
            Import_form.menu_s_languege.Text = "Languege"
            Import_form.menu_clear.Text = "Clear list"
            Import_form.menu_h_help.Text = "Help (F3)"
            Import_form.menu_l_about.Text = "About"
            Import_form.menu_s_lef.Text = "Edit import list"

            Import_form.menu_pick_random.Text = "Pick random from list"
            Import_form.menu_setting.Text = "Setting"
            Import_form.menu_cnl.Text = "Create numbers list"
            Import_form.menu_grm.Text = "Generate random members"

            Import_form.cmenu_if.Text = "Import from Excel or txt file"
            Import_form.cmenu_count_group.Text = "Count member in groups" + " (" + (count_teaam + 1).ToString + ")"
            Import_form.cmenu_grg.Text = "Generate random groups"
            Import_form.cmenu_grn.Text = "Generate random number (F1)"
            Import_form.cmenu_sef.Text = "Show Export Form"
            Import_form.cmenu_search.Text = "Search (CTR+S)"
            Import_form.cmenu_delete.Text = "Delete (CTR+D)"
            Import_form.cmenu_add.Text = "Add (CTR+W)"
            Import_form.cmenu_s_languege.Text = "Languege"
            Import_form.cmenu_help.Text = "Help"
            Import_form.cmenu_close_app.Text = "Close App"
            Import_form.menu_s_languege.Text = "Languege"
            Import_form.cmenu_clear.Text = "Clear list"
            Import_form.cmenu_h_help.Text = "Help (F3)"
            Import_form.cmenu_h_about.Text = "About"
            Import_form.cmenu_s_lef.Text = "Edit import list"
            Import_form.cmenu_pick_random.Text = "Pick random from List"
            Import_form.cmenu_setting.Text = "Setting"
            Import_form.cmenu_cnl.Text = "Create numbers list"
            Import_form.Cmenu_grm.Text = "Generate random members"

            ' These are the English texts for Export_form's context menu, matching the Norwegian
            ' block item for item.
            Export_form.cmenu_e_et.Text = "Export to ..."
            Export_form.cmenu_e_et_excel.Text = "Excel"
            Export_form.cmenu_e_et_txt.Text = "Txt"
            Export_form.cmenu_e_nrg.Text = "New Generate Random groups"
            Export_form.cmenu_e_sif.Text = "Show import form"
            Export_form.cmenu_e_search.Text = "Search (CTR+S)"
            Export_form.cmenu_e_close_form.Text = "Close Export Form"
            Export_form.cmenu_e_grm.Text = "New Generate Random members"

        End If
        ' count_text stays "" for an unknown language value, so the label then shows only the number.
        Dim count_text As String = ""
        ' These two Ifs choose only the label prefix. The number appended below is read from dg1
        ' on each call, so the label is current only as of this call.
        If My.Settings.setting_languege = Norwegian_L Then
            count_text = "Antall: "
        End If
        If My.Settings.setting_languege = English_L Then
            count_text = "Count: "
        End If
        ' dg1.RowCount counts every row, including empty names that the generators later drop, so
        ' this can exceed the number of people placed in groups.
        Import_form.l_c.Text = count_text + Import_form.dg1.RowCount.ToString

        ' This call comes last so that the tooltips use the same stored language and the same
        ' count_teaam as the texts just set.
        Change_languege_tooltiptext()
    End Sub
    ''' <summary>
    ''' Builds the list layout: each dg2 row is one group labelled "Group n", and columns "Member 1"
    ''' to "Member k" are the member slots. It reads names from dg1 column 0 and shows Export_form
    ''' when done.
    ''' </summary>
    Public Sub Generate_random_list()
        ' Mode 2 tells Export_excel to label rows as groups and columns as members.
        last_Gmode = 2
        ' item holds the current dg1 cell as text and is reused on each pass of the read loop.
        Dim item As String
        ' member_list starts with every dg1 name in row order, empty ones included, and the
        ' shuffle empties it. member_random_list ends up with only the non-empty names in the
        ' order they were drawn, and every later step reads from it.
        Dim member_list As New ArrayList
        Dim member_random_list As New ArrayList

        ' The array bound is the upper index, so there are RowCount+1 slots. The last slot stays
        ' 0, which makes sMax at least 0 even when dg1 has no rows.
        Dim len_str(Import_form.dg1.RowCount) As Integer


        ' The Short indices limit dg1 to 32767 rows. Beyond that the counter overflows and the
        ' Catch reports it.
        Dim i As Short
        ' t1 to t9 are row cursors for grid columns 1 to 9. Each starts at 0 and counts up while
        ' its column's slice is written, so the first name of column c goes into row 0. They are
        ' locals, so every call starts them at 0 again.
        Dim t1 As Short = 0
        Dim t2 As Short = 0
        Dim t3 As Short = 0
        Dim t4 As Short = 0
        Dim t5 As Short = 0
        Dim t6 As Short = 0
        Dim t7 As Short = 0
        Dim t8 As Short = 0
        Dim t9 As Short = 0
        ' Every step that touches dg2 is inside the Try, so a failure while filling, such as the
        ' Short overflow, ends the sub with a message box instead of an unhandled exception.
        Try
            ' Rows must be cleared first so that rows appended in the count_teaam = 0 branch start
            ' at index 0 and match q.
            Export_form.dg2.Rows.Clear()

            ' With an empty dg1 the upper bound is -1, so the loop does not run, the shuffle has
            ' nothing to draw, and every branch below sees n = 0.
            For i = 0 To Import_form.dg1.RowCount - 1
                ' An empty cell (Nothing, or DBNull from a blank Excel cell or a cleared edit)
                ' gives "", which the shuffle below drops.
                item = Convert.ToString(Import_form.dg1.Rows(i).Cells(0).Value)

                ' Names are added in dg1 row order. That order has no effect on the result,
                ' because the shuffle below can draw from any position.
                member_list.Add(item)

                ' len_str(i) belongs to dg1 row i. Because item is never Nothing here, .Length
                ' does not throw for a blank cell and simply records 0.
                len_str(i) = item.Length
            Next

            ' Example: the names "Ann", "" and "Kari" give len_str = {3, 0, 4, 0}, including the
            ' extra slot, so sMax becomes 4.
            Dim sMax As Integer = Integer.MinValue
            Dim j As Integer
            ' len_str.Length is RowCount + 1, so this loop also visits the extra slot.
            For j = 0 To len_str.Length - 1
                sMax = Math.Max(sMax, len_str(j))
            Next
            ' max_name_length receives the length of the longest imported name, counting empty ones.
            max_name_length = sMax

            ' A new Random is created on each call and seeded from the clock, so two calls within
            ' the same clock tick can give the same order.
            Dim r As New Random
            ' r_idx is always between 0 and Count-1, because Random.Next excludes its upper bound.
            Dim r_idx As Integer
            ' r_item has no declared type, so it is an Object. It carries the drawn name to the
            ' emptiness test below.
            Dim r_item
            ' Each pass removes one uniformly chosen item from those still left, so every ordering
            ' is equally likely. member_list is empty when the loop ends.
            While member_list.Count > 0
                ' Example: with 3 names left, Next(0, 3) returns 0, 1 or 2, and each of these is a
                ' valid position in member_list.
                r_idx = r.Next(0, member_list.Count)
                r_item = member_list.Item(r_idx)
                ' RemoveAt moves the items after r_idx down by one. The remaining names therefore
                ' stay at positions 0 to Count-1, and the next draw can still reach all of them.
                member_list.RemoveAt(r_idx)
                ' Empty strings are dropped only after the draw, so n (member_random_list.Count)
                ' can be smaller than dg1.RowCount. r_item is an Object, and <> compares it as a
                ' string.
                If r_item <> "" Then
                    ' Names are appended in the order they are drawn. Position 0 of
                    ' member_random_list is the first name drawn, and it goes to row 0 of column
                    ' 0.
                    member_random_list.Add(r_item)
                End If

            End While

            ' count_teaam is tested with Like, which compares the string forms. The values 0 to 9
            ' each match exactly one branch, giving k = count_teaam + 1 columns. Any other value,
            ' such as 10 or -1, matches no branch. dg2 then keeps its previous columns but has no
            ' rows, because Rows.Clear ran above.
            If count_teaam Like 0 Then
                ' With one column, each name is its own row, and row headers number the rows one
                ' by one.
                Export_form.dg2.ColumnCount = 1

                ' Column names are set only on dg2. Export_excel writes its own numbered labels
                ' and does not read these names.
                Export_form.dg2.Columns(0).Name = "Member 1"

                ' q indexes both member_random_list and the dg2 row that was just added for it.
                Dim q As Short
                For q = 0 To member_random_list.Count - 1
                    ' Rows.Add appends, so Rows(q) is the row just added. This holds only because
                    ' the grid was cleared above.
                    Export_form.dg2.Rows.Add(New Object() {member_random_list.Item(q).ToString()})
                    ' Row q is labelled "Group q+1", so with 4 names the rows read Group 1 to
                    ' Group 4.
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                    ' Only this one-column branch sets a header colour; the other branches set
                    ' none.
                    Export_form.dg2.Rows(q).HeaderCell.Style.ForeColor = Color.Brown
                Next

            End If
            ' Fill rule for every branch below, with n = member_random_list.Count and k columns.
            ' Column c takes the contiguous shuffled slice from Int(n*c/k) to Int(n*(c+1)/k)-1 and
            ' writes it from row 0 down. The last column always runs to n-1, so rounding never
            ' loses a name. Any remainder lands in the later columns.
            If count_teaam Like 1 Then
                ' ColumnCount must be set before RowCount, because DataGridView refuses a row
                ' count while it has no columns.
                Export_form.dg2.ColumnCount = 2
                ' The names are set after ColumnCount because ColumnCount creates the columns
                ' being named. If a previous call built more columns, setting ColumnCount to 2
                ' leaves only two.
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"

                ' Int(n/2)+1 rows leaves one spare row for the longer second column. For n=7,
                ' column 0 holds 3 names in rows 0-2, column 1 holds 4 names in rows 0-3, and
                ' there are 4 rows. For an even n the spare row stays blank, and for n=0 the grid
                ' is a single blank row.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 2) + 1

                Dim q As Integer
                ' Int(n/2 - 1) equals Int(n/2) - 1 because Int floors. Only this loop writes row
                ' headers, so the spare last row gets no "Group" header text.
                For q = 0 To Int(member_random_list.Count / 2 - 1)
                    ' Column 0 stores the ToString result, while the later columns store the list
                    ' item itself. Only strings are added to member_random_list, so both hold the
                    ' same text.
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()

                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' t1 restarts the row index at 0 for the second column, while q keeps indexing the
                ' shuffled list.
                For q = Int(member_random_list.Count / 2) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(q)

                    ' t1 ends at n - Int(n/2), the size of column 1. That never exceeds RowCount =
                    ' Int(n/2) + 1, so Rows(t1) stays in range.
                    t1 = t1 + 1
                Next q
            End If
            ' With three columns the Int bounds round the slices. n = 5 gives bounds 1 and 3, so
            ' the columns hold 1, 2 and 2 names in a grid of Int(1.67) + 1 = 2 rows.
            If count_teaam Like 2 Then
                Export_form.dg2.ColumnCount = 3
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"

                ' Example with n=10: column 0 gets items 0-2, column 1 gets 3-5, and column 2 gets
                ' 6-9. RowCount is Int(3.33)+1 = 4, so only column 2 uses row 3.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 3) + 1

                ' q and t are Short, so they share the 32767 limit that applies to i.
                Dim q As Short
                Dim t As Short
                ' Int returns a Double, which is converted to the Short loop variable. The bound
                ' is already a whole number, so the conversion does not round it.
                For q = 0 To Int(member_random_list.Count / 3 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' The bounds are computed in Double by "/" and then floored with Int. Each
                ' column's start equals the previous column's end plus one, so no item is skipped
                ' or written twice.
                For t = Int(member_random_list.Count / 3) To Int(member_random_list.Count * 2 / 3 - 1)
                    ' Column 1 is written through t1, not t, because t keeps counting through the
                    ' shuffled list while the rows restart at 0.
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                ' The third slice starts exactly where the second one ended. With n = 10, t runs
                ' from 6 to 9 while t2 runs from 0 to 3.
                For t = Int(member_random_list.Count * 2 / 3) To member_random_list.Count - 1
                    ' t2 is used only for this branch's third column, so it is still 0 when this
                    ' loop starts.
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t


            End If
            ' Example with n = 10 and four columns: the bounds are Int(2.5) = 2, 5 and Int(7.5) =
            ' 7. The columns hold 2, 3, 2 and 3 names, and RowCount is Int(2.5) + 1 = 3.
            If count_teaam Like 3 Then
                Export_form.dg2.ColumnCount = 4
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                ' Int(n/4) + 1 rows is enough for the largest slice. Each slice is the difference
                ' of two floored bounds that lie n/4 apart, so it holds at most Int(n/4) + 1
                ' names.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 4) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 4 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' With n = 10 this second column takes items 2 to 4 and writes them to rows 0 to
                ' 2.
                For t = Int(member_random_list.Count / 4) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                ' With n = 10 the third column takes items 5 and 6, because Int(7.5 - 1) is 6.
                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 3 / 4 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                ' The fourth column always ends at n - 1. With n = 10 it takes items 7 to 9.
                For t = Int(member_random_list.Count * 3 / 4) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t


            End If
            ' Example with n = 12 and five columns: the bounds floor to 2, 4, 7 and 9. The columns
            ' hold 2, 2, 3, 2 and 3 names in Int(2.4) + 1 = 3 rows.
            If count_teaam Like 4 Then
                Export_form.dg2.ColumnCount = 5
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 5) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 5 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' The second of five slices runs from Int(n/5) up to one below Int(2n/5). With n =
                ' 12 that is items 2 and 3.
                For t = Int(member_random_list.Count / 5) To Int(member_random_list.Count * 2 / 5 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 5) To Int(member_random_list.Count * 3 / 5 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 5) To Int(member_random_list.Count * 4 / 5 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t
                ' Int applied to the whole-number Count changes nothing, so this bound is n - 1,
                ' as in the last column of the other branches.
                For t = Int(member_random_list.Count * 4 / 5) To Int(member_random_list.Count) - 1
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t
            End If
            ' Example with n = 13 and six columns: the bounds floor to 2, 4, 6, 8 and 10. The
            ' first five columns hold 2 names each and the last holds 3, in Int(13/6) + 1 = 3
            ' rows.
            If count_teaam Like 5 Then
                Export_form.dg2.ColumnCount = 6
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.Columns(5).Name = "Member 6"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 6) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 6 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' For six columns the bounds are written as n/3, n*2/4 and n*2/3. These equal
                ' 2n/6, 3n/6 and 4n/6, so the slices are spaced the same way as in the other
                ' branches.
                For t = Int(member_random_list.Count / 6) To Int(member_random_list.Count / 3 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                ' n*2/4 is n/2. With n = 13 this column runs from Int(4.33) = 4 to Int(6.5 - 1) =
                ' 5, so it takes items 4 and 5.
                For t = Int(member_random_list.Count / 3) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 2 / 3 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 3) To Int(member_random_list.Count * 5 / 6 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                ' The last column runs to n-1 rather than to a computed bound, so the remainder of
                ' the division always ends up here.
                For t = Int(member_random_list.Count * 5 / 6) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t
            End If
            ' Example with n = 15 and seven columns: the bounds floor to 2, 4, 6, 8, 10 and 12.
            ' This gives six columns of 2 names and a last column of 3, in 3 rows.
            If count_teaam Like 6 Then
                Export_form.dg2.ColumnCount = 7
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.Columns(5).Name = "Member 6"
                Export_form.dg2.Columns(6).Name = "Member 7"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 7) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 7 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' Each middle column of seven takes the items from Int(n*c/7) up to one below
                ' Int(n*(c+1)/7). With n = 15, column 1 takes items 2 and 3.
                For t = Int(member_random_list.Count / 7) To Int(member_random_list.Count * 2 / 7 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 7) To Int(member_random_list.Count * 3 / 7 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 7) To Int(member_random_list.Count * 4 / 7 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 7) To Int(member_random_list.Count * 5 / 7 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 7) To Int(member_random_list.Count * 6 / 7 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                ' The last of seven columns runs to n - 1. With n = 15 it takes items 12 to 14 and
                ' writes them to rows 0 to 2.
                For t = Int(member_random_list.Count * 6 / 7) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t
            End If
            ' Example with n = 20 and eight columns: the bounds floor to 2, 5, 7, 10, 12, 15 and
            ' 17. The columns alternate 2 and 3 names, and RowCount is Int(2.5) + 1 = 3.
            If count_teaam Like 7 Then
                Export_form.dg2.ColumnCount = 8
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.Columns(5).Name = "Member 6"
                Export_form.dg2.Columns(6).Name = "Member 7"
                Export_form.dg2.Columns(7).Name = "Member 8"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 8) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 8 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' For eight columns, n/4, n*2/4 and n*3/4 equal 2n/8, 4n/8 and 6n/8, keeping equal
                ' spacing with the n*k/8 bounds around them.
                For t = Int(member_random_list.Count / 8) To Int(member_random_list.Count / 4 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count / 4) To Int(member_random_list.Count * 3 / 8 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 8) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 5 / 8 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 8) To Int(member_random_list.Count * 3 / 4 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 4) To Int(member_random_list.Count * 7 / 8 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 8) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t
            End If

            ' Example with fewer names than columns, n = 4 and nine columns: the bounds floor to
            ' 0, 0, 1, 1, 2, 2, 3 and 3. Columns 2, 4, 6 and 8 each get one name in row 0, the
            ' other five stay empty, and RowCount is Int(0.44) + 1 = 1.
            If count_teaam Like 8 Then
                Export_form.dg2.ColumnCount = 9
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.Columns(5).Name = "Member 6"
                Export_form.dg2.Columns(6).Name = "Member 7"
                Export_form.dg2.Columns(7).Name = "Member 8"
                Export_form.dg2.Columns(8).Name = "Member 9"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 9) + 1

                Dim q As Short
                Dim t As Short
                ' For any n below 9 this bound is Int of a negative number, which is -1. Column 0
                ' then gets no name and no row gets a "Group" header.
                For q = 0 To Int(member_random_list.Count / 9 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 9) To Int(member_random_list.Count * 2 / 9 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 9) To Int(member_random_list.Count * 3 / 9 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 9) To Int(member_random_list.Count * 4 / 9 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 9) To Int(member_random_list.Count * 5 / 9 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 9) To Int(member_random_list.Count * 6 / 9 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 6 / 9) To Int(member_random_list.Count * 7 / 9 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 9) To Int(member_random_list.Count * 8 / 9 - 1)
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t
                For t = Int(member_random_list.Count * 8 / 9) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t8).Cells(8).Value = member_random_list.Item(t)

                    t8 = t8 + 1
                Next t
            End If
            ' Example with n = 25 and ten columns: the bounds floor to 2, 5, 7, 10, 12, 15, 17, 20
            ' and 22. The columns alternate 2 and 3 names in Int(2.5) + 1 = 3 rows.
            If count_teaam Like 9 Then
                Export_form.dg2.ColumnCount = 10
                Export_form.dg2.Columns(0).Name = "Member 1"
                Export_form.dg2.Columns(1).Name = "Member 2"
                Export_form.dg2.Columns(2).Name = "Member 3"
                Export_form.dg2.Columns(3).Name = "Member 4"
                Export_form.dg2.Columns(4).Name = "Member 5"
                Export_form.dg2.Columns(5).Name = "Member 6"
                Export_form.dg2.Columns(6).Name = "Member 7"
                Export_form.dg2.Columns(7).Name = "Member 8"
                Export_form.dg2.Columns(8).Name = "Member 9"
                Export_form.dg2.Columns(9).Name = "Member 10"
                ' With n = 0 this still gives one blank row under the ten named columns, because
                ' every loop below runs zero times.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 10) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 10 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Group " + (q + 1).ToString()
                Next q

                ' With n = 25 the second column runs from Int(2.5) = 2 to Int(5 - 1) = 4, so it
                ' takes items 2 to 4.
                For t = Int(member_random_list.Count / 10) To Int(member_random_list.Count * 2 / 10 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 10) To Int(member_random_list.Count * 3 / 10 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 10) To Int(member_random_list.Count * 4 / 10 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 10) To Int(member_random_list.Count * 5 / 10 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 10) To Int(member_random_list.Count * 6 / 10 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 6 / 10) To Int(member_random_list.Count * 7 / 10 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)


                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 10) To Int(member_random_list.Count * 8 / 10 - 1)
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t

                For t = Int(member_random_list.Count * 8 / 10) To Int(member_random_list.Count * 9 / 10 - 1)
                    Export_form.dg2.Rows(t8).Cells(8).Value = member_random_list.Item(t)

                    t8 = t8 + 1
                Next t
                ' The tenth column takes everything from Int(9n/10) to the end. With n = 25 that
                ' is items 22 to 24.
                For t = Int(member_random_list.Count * 9 / 10) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t9).Cells(9).Value = member_random_list.Item(t)

                    t9 = t9 + 1
                Next t
            End If

            ' Show is inside the Try, so the form is not shown if filling fails partway.
            Export_form.Show()
        Catch ex As Exception
            ' Only the message is reported, and dg2 may be left partly filled.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies dg2 into a new workbook. Labels go down column A and across row 1, so dg2 cell (row
    ''' a, column b) lands at Excel row a+2, column b+2.
    ''' </summary>
    Public Sub Export_excel()
        ' Each call starts a separate Excel instance through COM interop and leaves it open and
        ' visible for the user to work in.
        Dim excelApp As Microsoft.Office.Interop.Excel.Application
        Dim excelSheet As Microsoft.Office.Interop.Excel.Worksheet
        ' Starting these as Nothing is what lets a label fall back to a bare number when the mode
        ' is unknown, as the comment below describes.
        Dim rowLabel As String = Nothing
        Dim columnLabel As String = Nothing
        Try
            ' rowLabel holds the text written down column A for each dg2 row, and columnLabel
            ' holds the text written across row 1 for each dg2 column. If last_Gmode is neither 1
            ' nor 2, both stay Nothing and the labels are bare numbers, because Nothing + string
            ' gives the string.
            If last_Gmode = 2 Then
                columnLabel = "Member "
            End If
            If last_Gmode = 2 Then
                rowLabel = "Group "
            End If
            If last_Gmode = 1 Then
                columnLabel = "Group "
            End If
            If last_Gmode = 1 Then
                rowLabel = "Member "
            End If
            ' An Excel instance created through COM starts hidden, so the cells are filled out of
            ' sight until Visible is set further down.
            excelApp = New Microsoft.Office.Interop.Excel.Application
            ' This relies on the new workbook's first sheet being named "Sheet1". If no sheet has
            ' that name, the lookup throws and the Catch shows the message.
            excelSheet = excelApp.Workbooks.Add(System.Reflection.Missing.Value).Sheets("Sheet1")
            ' i walks the dg2 rows for the row labels and j walks its columns for the column
            ' labels. a and b later walk both for the cell values.
            Dim i As Integer
            Dim j As Integer
            ' Rows.Count includes every dg2 row, so the spare row that holds only a remainder also
            ' gets a label. For example, a dg2 with 3 rows gives labels in A2 to A4.
            For i = 0 To Export_form.dg2.Rows.Count - 1
                ' Excel cells are 1-based and row 1 holds the column labels, hence the +2 offset
                ' for dg2 row 0.
                excelSheet.Cells(i + 2, 1) = rowLabel + (i + 1).ToString()
                ' Cells(row, col) returns an Object, so Font, font and interior on it are resolved
                ' at run time rather than checked by the compiler.
                excelSheet.Cells(i + 2, 1).Font.Bold = True
                excelSheet.Cells(i + 2, 1).font.size = 12
                excelSheet.Cells(i + 2, 1).interior.color = Color.Aquamarine
            Next
            ' Example in list mode (last_Gmode = 2) with 3 columns: B1, C1 and D1 receive "Member
            ' 1", "Member 2" and "Member 3".
            For j = 0 To Export_form.dg2.Columns.Count - 1
                ' The column labels are built from columnLabel and the position, not from dg2's
                ' column names, so renaming dg2 columns does not change the workbook.
                excelSheet.Cells(1, j + 2) = columnLabel + (j + 1).ToString()
                excelSheet.Cells(1, j + 2).Font.Bold = True
                excelSheet.Cells(1, j + 2).font.size = 12
                excelSheet.Cells(1, j + 2).interior.color = Color.Aquamarine
            Next
            Dim a As Integer
            Dim b As Integer

            ' RowCount and ColumnCount are read again here, so the value loop covers exactly the
            ' cells that received labels above.
            For a = 0 To Export_form.dg2.RowCount - 1
                ' Example: the dg2 cell at row 1, column 2 is written to Excel row 3, column 4,
                ' which is cell D3.
                For b = 0 To Export_form.dg2.ColumnCount - 1
                    ' dg2.Item takes (column, row), the reverse order of Cells(row, column).
                    excelSheet.Cells(a + 2, b + 2) = Export_form.dg2.Item(b, a).Value
                    ' Alignment and font size are set one cell at a time, including on cells left
                    ' empty in dg2.
                    excelSheet.Cells(a + 2, b + 2).HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter
                    excelSheet.Cells(a + 2, b + 2).font.size = 12

                Next
            Next
            ' MsgBox is modal, so the message is shown, and must be dismissed, before Visible is
            ' set below and the workbook appears.
            If My.Settings.setting_languege = English_L Then
                MsgBox("The Excel file is ready.", MsgBoxStyle.Information)
            End If
            ' For a language value other than 1 or 2, neither message appears and the workbook is
            ' made visible straight away.
            If My.Settings.setting_languege = Norwegian_L Then

                MsgBox("Excel filen er klart.", MsgBoxStyle.Information)
            End If
            excelSheet.Cells(5, 1).Font.Bold = True
            ' Application-level Columns and Rows act on the active sheet, which here is the first
            ' sheet of the workbook just added.
            With excelApp
                .Visible = True
                ' This AutoFit runs after all values are written, so each column's width fits its
                ' longest name or label.
                .Columns.AutoFit()

                ' Row 1 holds the column labels written above.
                With .Rows("1:1")
                    ' Row 1 is set to bold again here through the row range, on top of the
                    ' per-cell Bold set in the label loop.
                    .Font.FontStyle = "Bold"
                    .Font.Size = 12
                End With


            End With
            ' Selecting all cells, autofitting, and then selecting A1 leaves the cursor at the
            ' top-left when the user takes over.
            With excelApp
                ' The whole-sheet autofit runs after the row 1 font change, so the final widths
                ' take the final fonts into account.
                .Cells.Select()
                .Cells.EntireColumn.AutoFit()
                .Cells(1, 1).Select()
            End With

        Catch ex As Exception
            ' Any failure, such as Excel being unavailable or the Sheet1 lookup failing, is
            ' reported by its message only.
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one random number from the range stored in settings and fills Grn_form's labels in the
    ''' chosen language.
    ''' </summary>
    Public Sub Grn()
        ' Des1 holds the range text, Des2 the F1 hint and Des3 the settings hint. They are filled
        ' per language below and then copied to three labels.
        Dim Des1 As String = Nothing
        Dim Des2 As String = Nothing
        Dim Des3 As String = Nothing
        ' r receives the drawn number.
        Dim r As Integer
        ' A new Random is created on each call and seeded from the clock, so presses within the
        ' same clock tick can repeat a value.
        Dim rand As New Random
        ' For a language value other than 1 or 2, the Des strings stay Nothing and the three
        ' labels show nothing.
        If My.Settings.setting_languege = Norwegian_L Then
            ' Des3, Des2 and Des1 are set in separate If pairs that all test the same stored
            ' language, so within one call all three strings come from one language.
            Des3 = "For å bytte rekkevidde gå til Menu/Innstilling/Min-Max"
        End If
        If My.Settings.setting_languege = English_L Then
            Des3 = "For change range go to Menu/Setting/Min-Max"
        End If
        If My.Settings.setting_languege = Norwegian_L Then
            Des2 = "Trykk F1 til ny random"
        End If
        If My.Settings.setting_languege = English_L Then
            Des2 = "Press F1 to new random"
        End If
        If My.Settings.setting_languege = Norwegian_L Then
            ' The range text shows the settings as stored. With min 10 and max 1 it reads
            ' "(10,1)", even though the draw uses the range 1 to 10.
            Des1 = "Rekkevidde (" + My.Settings.Setting_min.ToString + "," + My.Settings.Setting_max.ToString + ")"
        End If
        If My.Settings.setting_languege = English_L Then
            Des1 = "Range (" + My.Settings.Setting_min.ToString + "," + My.Settings.Setting_max.ToString + ")"
        End If
        ' Random.Next excludes its upper bound, so 1 is added: with min 1 and max 10 the result is
        ' 1 to 10. A min above max is taken as the same range the other way round.
        r = rand.Next(Math.Min(My.Settings.Setting_min, My.Settings.Setting_max), Math.Max(My.Settings.Setting_min, My.Settings.Setting_max) + 1)

        ' This prefix is not translated, so it is the same in both languages.
        Grn_form.l_des.Text = "Random : "
        ' l_msg1 gets only the number, kept apart from the "Random : " prefix in l_des.
        Grn_form.l_msg1.Text = r.ToString

        Grn_form.l_msg2.Text = Des2
        Grn_form.l_msg3.Text = Des3
        ' l_range gets Des1, the range text, while l_msg2 and l_msg3 get the two hints; the Des
        ' numbering does not follow the label order.
        Grn_form.l_range.Text = Des1
    End Sub
    ''' <summary>
    ''' Same shuffle and fill as Generate_random_list, with the labels transposed. Each column is
    ''' one group ("Group 1" to "Group k"), and rows are member positions labelled "Member n".
    ''' </summary>
    Public Sub Generate_random_groups()
        ' Mode 1 tells Export_excel to label rows as members and columns as groups.
        last_Gmode = 1

        ' The setup mirrors Generate_random_list step for step. A change to the shuffle or to the
        ' fill rule has to be made in both subs to keep the two layouts consistent.
        Dim item As String
        Dim member_list As New ArrayList
        Dim member_random_list As New ArrayList

        Dim len_str(Import_form.dg1.RowCount) As Integer


        ' i and the t cursors are Short, as in Generate_random_list. Each of t1 to t9 serves one
        ' grid column, so the members of each group start in row 0.
        Dim i As Short
        Dim t1 As Short = 0
        Dim t2 As Short = 0
        Dim t3 As Short = 0
        Dim t4 As Short = 0
        Dim t5 As Short = 0
        Dim t6 As Short = 0
        Dim t7 As Short = 0
        Dim t8 As Short = 0
        Dim t9 As Short = 0

        Try
            ' Clearing the rows first means the RowCount assignments below start from an empty
            ' grid, and the one-column branch appends from row 0.
            Export_form.dg2.Rows.Clear()

            ' Same rules as Generate_random_list: an empty name cell gives "", and the Short
            ' index caps dg1 at 32767 rows.
            For i = 0 To Import_form.dg1.RowCount - 1
                ' Convert.ToString turns a blank cell into "", so item.Length below gives 0 for it
                ' instead of failing.
                item = Convert.ToString(Import_form.dg1.Rows(i).Cells(0).Value)

                member_list.Add(item)

                len_str(i) = item.Length
            Next

            ' sMax only grows from Integer.MinValue. With names of length 2, 6 and 0 it ends at 6.
            Dim sMax As Integer = Integer.MinValue
            Dim j As Integer
            For j = 0 To len_str.Length - 1
                sMax = Math.Max(sMax, len_str(j))
            Next
            ' max_name_length is overwritten on each call, so after this sub it reflects the names
            ' currently in dg1, not those from an earlier generation.
            max_name_length = sMax

            ' Each call builds a new Random that is separate from the one in Generate_random_list.
            Dim r As New Random
            Dim r_idx As Integer
            Dim r_item
            ' The loop ends only when member_list is empty, and each pass removes exactly one
            ' item, so it runs once per dg1 row.
            While member_list.Count > 0
                ' Next(0, Count) picks a position among the names still left. Position 0 is always
                ' valid because the loop runs only while Count > 0.
                r_idx = r.Next(0, member_list.Count)
                r_item = member_list.Item(r_idx)
                member_list.RemoveAt(r_idx)
                ' Empty names are dropped after the shuffle, so group sizes are based on non-empty
                ' names only.
                If r_item <> "" Then
                    member_random_list.Add(r_item)
                End If

            End While

            ' Same Like matching as in Generate_random_list: only values 0 to 9 produce output.
            ' With 0, everything goes into the single column "Group 1".
            If count_teaam Like 0 Then
                ' Setting ColumnCount to 1 drops any columns left over from a previous call with
                ' more groups.
                Export_form.dg2.ColumnCount = 1


                ' The single group column "Group 1" holds every non-empty name, one per row.
                Export_form.dg2.Columns(0).Name = "Group 1"

                Dim q As Short
                For q = 0 To member_random_list.Count - 1
                    ' Rows.Add appends one row per name, so with 4 names the grid has 4 rows
                    ' labelled Member 1 to Member 4.
                    Export_form.dg2.Rows.Add(New Object() {member_random_list.Item(q).ToString()})
                    ' The header gives the member's position inside the single group.
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                    ' The colour applies only to the header cells of the rows appended here.
                    Export_form.dg2.Rows(q).HeaderCell.Style.ForeColor = Color.Brown

                Next

            End If
            ' Column c is group c+1 and takes the shuffled slice from Int(n*c/k) to
            ' Int(n*(c+1)/k)-1. For example, with n=7 and k=2, group 1 gets 3 names and group 2
            ' gets 4.
            If count_teaam Like 1 Then
                ' Example with n = 5: column 0 (Group 1) gets items 0 and 1, and column 1 (Group
                ' 2) gets items 2 to 4, in Int(2.5) + 1 = 3 rows.
                Export_form.dg2.ColumnCount = 2
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"

                ' The spare row holds the extra member of the last group and gets no "Member"
                ' header.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 2) + 1

                Dim q As Integer
                ' This loop both fills Group 1 and labels the rows Member 1 to Member Int(n/2).
                For q = 0 To Int(member_random_list.Count / 2 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()

                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                ' q continues through the second half of the list while t1 starts the rows again
                ' at 0.
                For q = Int(member_random_list.Count / 2) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(q)

                    t1 = t1 + 1
                Next q
            End If
            ' Example with n = 8: the bounds floor to 2 and 5, so the three groups hold 2, 3 and 3
            ' members in Int(2.67) + 1 = 3 rows.
            If count_teaam Like 2 Then
                Export_form.dg2.ColumnCount = 3
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"

                Export_form.dg2.RowCount = Int(member_random_list.Count / 3) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 3 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 3) To Int(member_random_list.Count * 2 / 3 - 1)
                    ' With n = 8 this is items 2 to 4, written to rows 0 to 2 of Group 2.
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                ' With n = 8, Group 3 gets items 5 to 7.
                For t = Int(member_random_list.Count * 2 / 3) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t


            End If
            ' Example with n = 6 and four groups: the bounds floor to 1, 3 and 4. The groups hold
            ' 1, 2, 1 and 2 members in Int(1.5) + 1 = 2 rows.
            If count_teaam Like 3 Then
                Export_form.dg2.ColumnCount = 4
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 4) + 1

                Dim q As Short
                Dim t As Short
                ' Only Int(n/4) rows get a Member header. With n = 6 only row 0 is labelled, and
                ' row 1 has no label even though Groups 2 and 4 use it.
                For q = 0 To Int(member_random_list.Count / 4 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 4) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 3 / 4 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 4) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t


            End If
            ' Example with n = 9 and five groups: the bounds floor to 1, 3, 5 and 7. The groups
            ' hold 1, 2, 2, 2 and 2 members in Int(1.8) + 1 = 2 rows.
            If count_teaam Like 4 Then
                Export_form.dg2.ColumnCount = 5
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 5) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 5 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 5) To Int(member_random_list.Count * 2 / 5 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 5) To Int(member_random_list.Count * 3 / 5 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 5) To Int(member_random_list.Count * 4 / 5 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t
                ' Int(Count) is just Count, so Group 5 runs to the last member.
                For t = Int(member_random_list.Count * 4 / 5) To Int(member_random_list.Count) - 1
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t
            End If
            ' Example with n = 6 and six groups: every bound is a whole number (1, 2, 3, 4, 5), so
            ' each group holds one member. The grid has Int(1) + 1 = 2 rows, and the second stays
            ' blank.
            If count_teaam Like 5 Then
                Export_form.dg2.ColumnCount = 6
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.Columns(5).Name = "Group 6"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 6) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 6 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                ' These bounds equal 2n/6, 3n/6 and 4n/6, matching the other branches' spacing.
                For t = Int(member_random_list.Count / 6) To Int(member_random_list.Count / 3 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                ' n*2/4 is n/2, so with n = 6 Group 3 runs from Int(2) = 2 to Int(3 - 1) = 2 and
                ' holds one member.
                For t = Int(member_random_list.Count / 3) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 2 / 3 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 3) To Int(member_random_list.Count * 5 / 6 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 6) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t
            End If
            ' Example with n = 14 and seven groups: n divides evenly, so every group holds 2
            ' members in rows 0 and 1, and row 2 stays blank.
            If count_teaam Like 6 Then
                Export_form.dg2.ColumnCount = 7
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.Columns(5).Name = "Group 6"
                Export_form.dg2.Columns(6).Name = "Group 7"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 7) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 7 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 7) To Int(member_random_list.Count * 2 / 7 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 7) To Int(member_random_list.Count * 3 / 7 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 7) To Int(member_random_list.Count * 4 / 7 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 7) To Int(member_random_list.Count * 5 / 7 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 7) To Int(member_random_list.Count * 6 / 7 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 6 / 7) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t
            End If
            ' Example with n = 3 and eight groups: the bounds floor to 0, 0, 1, 1, 1, 2 and 2.
            ' Groups 3, 6 and 8 each get one member, and the other five groups stay empty.
            If count_teaam Like 7 Then
                Export_form.dg2.ColumnCount = 8
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.Columns(5).Name = "Group 6"
                Export_form.dg2.Columns(6).Name = "Group 7"
                Export_form.dg2.Columns(7).Name = "Group 8"
                ' With n = 3 this gives Int(0.375) + 1 = 1 row. That is enough, because no group
                ' holds more than one member.
                Export_form.dg2.RowCount = Int(member_random_list.Count / 8) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 8 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                ' These bounds equal 2n/8, 4n/8 and 6n/8.
                For t = Int(member_random_list.Count / 8) To Int(member_random_list.Count / 4 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count / 4) To Int(member_random_list.Count * 3 / 8 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 8) To Int(member_random_list.Count * 2 / 4 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 4) To Int(member_random_list.Count * 5 / 8 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 8) To Int(member_random_list.Count * 3 / 4 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 4) To Int(member_random_list.Count * 7 / 8 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 8) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t
            End If

            ' Example with n = 18 and nine groups: every bound is a whole number, so each group
            ' holds 2 members and RowCount is Int(2) + 1 = 3.
            If count_teaam Like 8 Then
                Export_form.dg2.ColumnCount = 9
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.Columns(5).Name = "Group 6"
                Export_form.dg2.Columns(6).Name = "Group 7"
                Export_form.dg2.Columns(7).Name = "Group 8"
                Export_form.dg2.Columns(8).Name = "Group 9"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 9) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 9 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                For t = Int(member_random_list.Count / 9) To Int(member_random_list.Count * 2 / 9 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 9) To Int(member_random_list.Count * 3 / 9 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 9) To Int(member_random_list.Count * 4 / 9 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 9) To Int(member_random_list.Count * 5 / 9 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 9) To Int(member_random_list.Count * 6 / 9 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 6 / 9) To Int(member_random_list.Count * 7 / 9 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)

                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 9) To Int(member_random_list.Count * 8 / 9 - 1)
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t
                For t = Int(member_random_list.Count * 8 / 9) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t8).Cells(8).Value = member_random_list.Item(t)

                    t8 = t8 + 1
                Next t
            End If
            ' Example with n = 31 and ten groups: the bounds floor to 3, 6, 9, 12, 15, 18, 21, 24
            ' and 27. Groups 1 to 9 hold 3 members and Group 10 holds 4, in Int(3.1) + 1 = 4 rows.
            If count_teaam Like 9 Then
                Export_form.dg2.ColumnCount = 10
                Export_form.dg2.Columns(0).Name = "Group 1"
                Export_form.dg2.Columns(1).Name = "Group 2"
                Export_form.dg2.Columns(2).Name = "Group 3"
                Export_form.dg2.Columns(3).Name = "Group 4"
                Export_form.dg2.Columns(4).Name = "Group 5"
                Export_form.dg2.Columns(5).Name = "Group 6"
                Export_form.dg2.Columns(6).Name = "Group 7"
                Export_form.dg2.Columns(7).Name = "Group 8"
                Export_form.dg2.Columns(8).Name = "Group 9"
                Export_form.dg2.Columns(9).Name = "Group 10"
                Export_form.dg2.RowCount = Int(member_random_list.Count / 10) + 1

                Dim q As Short
                Dim t As Short
                For q = 0 To Int(member_random_list.Count / 10 - 1)
                    Export_form.dg2.Rows(q).Cells(0).Value = member_random_list.Item(q).ToString()
                    Export_form.dg2.Rows(q).HeaderCell.Value = "Member " + (q + 1).ToString()
                Next q

                ' Groups 2 to 9 each take the slice from Int(n*c/10) up to one below
                ' Int(n*(c+1)/10). With n = 31, Group 2 takes items 3 to 5.
                For t = Int(member_random_list.Count / 10) To Int(member_random_list.Count * 2 / 10 - 1)
                    Export_form.dg2.Rows(t1).Cells(1).Value = member_random_list.Item(t)

                    t1 = t1 + 1
                Next t

                For t = Int(member_random_list.Count * 2 / 10) To Int(member_random_list.Count * 3 / 10 - 1)
                    Export_form.dg2.Rows(t2).Cells(2).Value = member_random_list.Item(t)

                    t2 = t2 + 1
                Next t

                For t = Int(member_random_list.Count * 3 / 10) To Int(member_random_list.Count * 4 / 10 - 1)
                    Export_form.dg2.Rows(t3).Cells(3).Value = member_random_list.Item(t)

                    t3 = t3 + 1
                Next t

                For t = Int(member_random_list.Count * 4 / 10) To Int(member_random_list.Count * 5 / 10 - 1)
                    Export_form.dg2.Rows(t4).Cells(4).Value = member_random_list.Item(t)

                    t4 = t4 + 1
                Next t

                For t = Int(member_random_list.Count * 5 / 10) To Int(member_random_list.Count * 6 / 10 - 1)
                    Export_form.dg2.Rows(t5).Cells(5).Value = member_random_list.Item(t)

                    t5 = t5 + 1
                Next t

                For t = Int(member_random_list.Count * 6 / 10) To Int(member_random_list.Count * 7 / 10 - 1)
                    Export_form.dg2.Rows(t6).Cells(6).Value = member_random_list.Item(t)


                    t6 = t6 + 1
                Next t

                For t = Int(member_random_list.Count * 7 / 10) To Int(member_random_list.Count * 8 / 10 - 1)
                    Export_form.dg2.Rows(t7).Cells(7).Value = member_random_list.Item(t)

                    t7 = t7 + 1
                Next t

                For t = Int(member_random_list.Count * 8 / 10) To Int(member_random_list.Count * 9 / 10 - 1)
                    Export_form.dg2.Rows(t8).Cells(8).Value = member_random_list.Item(t)

                    t8 = t8 + 1
                Next t
                ' Group 10 takes everything from Int(9n/10) to the end. With n = 31 that is items
                ' 27 to 30, written to rows 0 to 3.
                For t = Int(member_random_list.Count * 9 / 10) To member_random_list.Count - 1
                    Export_form.dg2.Rows(t9).Cells(9).Value = member_random_list.Item(t)

                    t9 = t9 + 1
                Next t
            End If

            ' This is reached only if every fill step succeeded. On an exception the form stays
            ' hidden and dg2 may be partly filled.
            Export_form.Show()


        Catch ex As Exception
            ' Only the message text is shown; the exception type and stack are not.
            MsgBox(ex.Message)
        End Try
    End Sub
End Module
