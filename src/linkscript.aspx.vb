' Lets a user link a password reset script to hosts, creating one reset task per chosen host for
' the password list and password held in session. On first load it fills the script, host type and
' operating system combo boxes. Choosing a host type reloads the operating systems, and the search
' button fills a results list with hosts matching the name, host type, operating system and
' database server type filters. Grant and revoke move selected hosts between the results and
' selected lists, and save then adds the tasks and returns to the dependencies page. The script
' and dependency type selections update each other for the four Windows reset scripts.
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.SqlClient
Imports Telerik.Web.UI

Public Class passwords_shared_linkscript
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Page.IsPostBack = False Then

            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling

            ' Operating systems load unfiltered here, which matches the "All Host Types" item that
            ' QueryHostTypes leaves selected.
            QueryScripts()
            QueryHostTypes()
            QueryOperatingSystems("")

            ' On a passive node the save button is disabled and its client click handler removed,
            ' so this page cannot add tasks, though searching and moving hosts still work.
            If Session("PassiveNode") = True Then
                SaveButton.Enabled = False
                SaveButton.OnClientClick = Nothing
                SaveButton.CssClass = "stLink2_Disabled"
            End If

        End If

    End Sub

    Public Sub QueryHostTypes()

        Dim intItemCount As Int32 = 0
        Dim dt As New DataTable

        dt = Passwordstate.HostType.QueryHostTypes(New String() {""})

        ' The redirect passes False for endResponse, so the method keeps running and still inserts
        ' the "All Host Types" item; the page path and method name are stored in session first.
        If dt.Rows.Count = 0 Then
            Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod.Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else

            For Each dr As DataRow In dt.Rows

                Dim item As New RadComboBoxItem()
                item.Text = dr("HostType").ToString
                item.Value = dr("HostTypeID").ToString
                ' Inserting at a running index keeps query order; for rows A and B the items sit
                ' at 0 and 1, and the later insert at 0 shifts them to 1 and 2.
                HostTypes.Items.Insert(intItemCount, item)
                intItemCount += 1

            Next

        End If

        dt.Dispose()

        Dim itemAll As New RadComboBoxItem()
        itemAll.Text = "All Host Types"
        ' The empty value marks "no host type filter" for HostTypes_SelectedIndexChanged.
        itemAll.Value = ""
        itemAll.Selected = True
        HostTypes.Items.Insert(0, itemAll)


    End Sub


    Public Sub QueryOperatingSystems(ByVal HostTypeID As String)

        Dim intItemCount As Int32 = 0
        Dim dt As New DataTable
        Dim strPreviousOperatingSystem As String = ""

        ' Cleared first because host type changes call this again; without it the items would pile
        ' up on each change.
        OperatingSystems.Items.Clear()
        dt = Passwordstate.OperatingSystem.QueryOperatingSystems(HostTypeID, "")

        If dt.Rows.Count = 0 Then
            Session("FunctionCall") = "Page = " & Page.Request.Url.AbsolutePath & ", Method = " & System.Reflection.MethodBase.GetCurrentMethod.Name
            Response.Redirect("/error/recordnotfound.aspx", False)
        Else

            For Each dr As DataRow In dt.Rows

                ' Only the previous row is compared, so only adjacent duplicates are dropped; rows
                ' X, X, Y give X and Y, but X, Y, X would list X twice.
                If strPreviousOperatingSystem <> dr("OperatingSystem").ToString Then

                    Dim item As New RadComboBoxItem()
                    item.Text = dr("OperatingSystem").ToString
                    item.Value = dr("OperatingSystem").ToString
                    ' These two operating systems are left out of the list even when the query
                    ' returns them.
                    If dr("OperatingSystem").ToString <> "Windows Server 2003" And dr("OperatingSystem").ToString <> "Windows Small Business Server 2003" Then
                        OperatingSystems.Items.Insert(intItemCount, item)
                        intItemCount += 1
                    End If


                End If

                ' Updated on every row, including excluded ones, so a repeat of an excluded name
                ' is skipped as well.
                strPreviousOperatingSystem = dr("OperatingSystem").ToString

            Next

        End If

        dt.Dispose()

    End Sub


    Protected Sub CancelButton_Click(sender As Object, e As EventArgs) Handles CancelButton.Click
        Response.Redirect("viewdependencies.aspx?NavFrom=" & Request.QueryString("NavFrom"))
    End Sub


    Public Sub QueryScripts()

        Dim dt As New DataTable
        Dim itemCount As Int32 = 0
        dt = Passwordstate.Script.QueryScripts("", True, False, True)

        For Each drChild As DataRow In dt.Rows

            Dim item As New RadComboBoxItem()
            item.Text = drChild("ScriptName").ToString
            item.Value = drChild("ScriptID")
            item.ToolTip = drChild("ScriptDescription").ToString
            Scripts.Items.Insert(itemCount, item)

            itemCount = itemCount + 1

        Next

        ' Sorting runs only when scripts were added; the combo box is then ordered ascending by
        ' text, not in query order.
        If itemCount > 0 Then
            Scripts.DataBind()
            Scripts.Sort = RadComboBoxSort.Ascending
            Scripts.SortItems()
        End If

    End Sub


    Protected Sub GrantViewButton_Click(sender As Object, e As EventArgs) Handles GrantViewButton.Click

        ' Runs from the last index down, so indices not yet visited stay valid if an item leaves
        ' this list when added to the other.
        For l As Integer = SearchResultsListBox.Items.Count - 1 To 0 Step -1

            If SearchResultsListBox.Items(l).Selected = True Then
                SelectedHostsListBox.Items.Add(SearchResultsListBox.Items(l))
            End If

        Next

        SelectedHostsListBox.SortItems()
        ' Clearing selection keeps moved items from being carried along by the next grant or
        ' revoke.
        SelectedHostsListBox.ClearSelection()

    End Sub


    Protected Sub RevokeViewButton_Click(sender As Object, e As EventArgs) Handles RevokeViewButton.Click

        For l As Integer = SelectedHostsListBox.Items.Count - 1 To 0 Step -1

            If SelectedHostsListBox.Items(l).Selected = True Then
                SearchResultsListBox.Items.Add(SelectedHostsListBox.Items(l))
            End If

        Next

        SearchResultsListBox.SortItems()
        SearchResultsListBox.ClearSelection()

    End Sub


    Protected Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click

        ' A script is always required; a dependency name is required unless the type is "Ignore".
        ' Return leaves the user on the page with their selections.
        If Scripts.SelectedValue = "" Then
            RadAjaxManager1.Alert("You must first select a Password Reset Script before you can continue.")
            Return
        ElseIf DependencyType.SelectedValue <> "Ignore" And DependencyName.Text = "" Then
            RadAjaxManager1.Alert("You have not specified the name of the Dependency.")
            Return
        End If


        ' Each selected host gets its own task; with no hosts, one task is added with host ID "0"
        ' and an empty host name.
        If SelectedHostsListBox.Items.Count > 0 Then

            For i As Integer = SelectedHostsListBox.Items.Count - 1 To 0 Step -1

                Dim HostID As String = SelectedHostsListBox.Items(i).Value
                Dim HostName As String = SelectedHostsListBox.Items(i).Text

                ' With "Ignore", type and name go through as empty strings, so any typed
                ' dependency name is dropped.
                If DependencyType.SelectedValue <> "Ignore" Then
                    Passwordstate.ResetTask.AddResetTask(DependencyType.SelectedValue, DependencyName.Text, HostID, HostName, Session("PasswordListID"), Session("PasswordID"), Scripts.SelectedValue, Scripts.SelectedItem.Text, Session("TreePathUserName"))
                Else
                    Passwordstate.ResetTask.AddResetTask("", "", HostID, HostName, Session("PasswordListID"), Session("PasswordID"), Scripts.SelectedValue, Scripts.SelectedItem.Text, Session("TreePathUserName"))
                End If

            Next

        Else

            If DependencyType.SelectedValue <> "Ignore" Then
                Passwordstate.ResetTask.AddResetTask(DependencyType.SelectedValue, DependencyName.Text, "0", "", Session("PasswordListID"), Session("PasswordID"), Scripts.SelectedValue, Scripts.SelectedItem.Text, Session("TreePathUserName"))
            Else
                Passwordstate.ResetTask.AddResetTask("", "", "0", "", Session("PasswordListID"), Session("PasswordID"), Scripts.SelectedValue, Scripts.SelectedItem.Text, Session("TreePathUserName"))
            End If
        End If

        ' Reached only after every task has been added; NavFrom is carried through as in
        ' CancelButton_Click.
        Response.Redirect("viewdependencies.aspx?NavFrom=" & Request.QueryString("NavFrom"))

    End Sub

    Protected Sub SearchButton_Click(sender As Object, e As EventArgs) Handles SearchButton.Click

        SearchResultsListBox.Items.Clear()

        Dim strOperatingSystem As String = ""

        Dim CheckedOperatingSystems As IList(Of RadComboBoxItem) = OperatingSystems.CheckedItems
        Dim operatingSystemCount As Int32 = 1

        ' Builds a comma-separated list with no trailing comma: for checked A, B, C the counter is
        ' 1 and 2 on the first two (comma added) and equals the count of 3 on C, giving "A,B,C".
        ' Nothing checked leaves it empty.
        If CheckedOperatingSystems.Count <> 0 Then

            For Each item As RadComboBoxItem In CheckedOperatingSystems
                If operatingSystemCount <> CheckedOperatingSystems.Count Then
                    strOperatingSystem = strOperatingSystem & item.Text & ","
                Else
                    strOperatingSystem = strOperatingSystem & item.Text
                End If
                operatingSystemCount = operatingSystemCount + 1
            Next

        End If

        Dim strDatabaseServerType As String = ""
        Dim databaseServerTypeCount As Int32 = 1

        Dim CheckedDatabaseServerTypes As IList(Of RadComboBoxItem) = DatabaseServerType.CheckedItems


        If CheckedDatabaseServerTypes.Count <> 0 Then

            For Each item As RadComboBoxItem In CheckedDatabaseServerTypes

                If databaseServerTypeCount <> CheckedDatabaseServerTypes.Count Then
                    strDatabaseServerType = strDatabaseServerType & item.Text & ","
                Else
                    strDatabaseServerType = strDatabaseServerType & item.Text
                End If

                databaseServerTypeCount = databaseServerTypeCount + 1
            Next

        End If

        ' Host type is passed by its item text, not its ID, and results are limited to the site ID
        ' in session.
        Dim dt As DataTable = Passwordstate.Host.QueryHosts("", HostName.Text, HostTypes.SelectedItem.Text, strOperatingSystem, strDatabaseServerType, False, Session("SiteID"))

        For Each dr As DataRow In dt.Rows

            ' Text is the host name and value the host ID; SaveButton_Click reads them back as
            ' HostName and HostID.
            Dim item As New RadListBoxItem(dr("HostName").ToString, dr("HostID").ToString)
            item.ImageUrl = "/images/black-hosts-12.png"
            SearchResultsListBox.Items.Add(item)

        Next

        dt.Dispose()

    End Sub

    Protected Sub Scripts_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles Scripts.SelectedIndexChanged
        ' Matching is by substring and the checks are independent, so if a script name contained
        ' several phrases the last match would win.
        If Scripts.SelectedItem.Text.Contains("Reset Windows Service Password") Then
            DependencyType.SelectedValue = "Windows Service"
        End If
        If Scripts.SelectedItem.Text.Contains("Reset Windows Scheduled Task Password") Then
            DependencyType.SelectedValue = "Scheduled Task"
        End If
        If Scripts.SelectedItem.Text.Contains("Reset Windows IIS Application Pool Password") Then
            DependencyType.SelectedValue = "IIS Application Pool"
        End If
        If Scripts.SelectedItem.Text.Contains("Reset Windows COM+ Component Password") Then
            DependencyType.SelectedValue = "COM+ Component"
        End If
    End Sub

    Protected Sub HostTypes_SelectedIndexChanged(sender As Object, e As RadComboBoxSelectedIndexChangedEventArgs) Handles HostTypes.SelectedIndexChanged

        ' The empty value of the "All Host Types" item reloads every operating system.
        If HostTypes.SelectedValue = "" Then
            QueryOperatingSystems("")
        Else
            QueryOperatingSystems(HostTypes.SelectedValue)
        End If

    End Sub

    Private Sub DependencyType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DependencyType.SelectedIndexChanged
        ' Unlike Scripts_SelectedIndexChanged this matches exact item text; other dependency types
        ' leave the script selection unchanged.
        Select Case DependencyType.SelectedValue
            Case "Windows Service"
                Scripts.FindItemByText("Reset Windows Service Password").Selected = True
            Case "Scheduled Task"
                Scripts.FindItemByText("Reset Windows Scheduled Task Password").Selected = True
            Case "IIS Application Pool"
                Scripts.FindItemByText("Reset Windows IIS Application Pool Password").Selected = True
            Case "COM+ Component"
                Scripts.FindItemByText("Reset Windows COM+ Component Password").Selected = True
        End Select
    End Sub

End Class
