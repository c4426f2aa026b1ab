' A WinForms user control that pages through a DataSource sequence with First, Back, Next and Last
' buttons, a combo listing the items, an index box and a total label, and offers New, Save,
' Delete, Refresh, Info and Help buttons whose events the host acts on. Setting DataSource or
' SelectedItem calls RefreshInterface, which shows or hides button groups according to whether a
' source exists and whether it holds items. SelectedIndex is the hub of navigation: the buttons,
' the combo and the index box all write it, and its setter wraps the index, picks the item and
' writes back to the combo and the index box, whose change handlers call it again until the values
' agree. Refresh refills the combo on a BackgroundWorker that adds items on the UI thread, and the
' completion handler refills it directly when the counts disagree. Most host events fire after the
' control has updated itself; RefreshClick fires before the reload, and SaveClick and DeleteClick
' fire before any automatic refresh.
Imports System.ComponentModel

Public Class NavBarItem
    Private Sub NavBarItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
    End Sub

#Region "  Event  "
    <Category("Operation"), Description("Action triggered when the Button refresh is clicked")> Public Event RefreshClick As EventHandler(Of EventArgs)

    <Category("Navigation"), Description("Action triggered when the Button First is clicked")> Public Event FirstClick As EventHandler(Of EventArgs)
    <Category("Navigation"), Description("Action triggered when the Button Back is clicked")> Public Event BackClick As EventHandler(Of EventArgs)
    <Category("Navigation"), Description("Action triggered when the Button Next is clicked")> Public Event NextClick As EventHandler(Of EventArgs)
    <Category("Navigation"), Description("Action triggered when the Button Last is clicked")> Public Event LastClick As EventHandler(Of EventArgs)

    <Category("Operation"), Description("Action triggered when the Button New is clicked")> Public Event NewClick As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the Button Save is clicked")> Public Event SaveClick As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the Button Delete is clicked")> Public Event DeleteClick As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the Button Info is clicked")> Public Event InfoClick As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the SelectedIndex has changed")> Public Event SelectedIndexChanged As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the button Help has been clicked")> Public Event HelpClick As EventHandler(Of EventArgs)
    <Category("Operation"), Description("Action triggered when the langue has been changed")> Public Event LangueChanged As EventHandler(Of EventArgs)

#End Region
#Region "  Property  "

    Private _DataSource As IEnumerable(Of Object)
    ''' <summary>
    ''' Assigning a source, even the same one, reapplies the button layout but neither clears nor
    ''' refills the combo; only Refresh does that.
    ''' </summary>
    <Browsable(True), Category("Info"), Description("(Set|Get) The DataSource as IEnumerable(Of Object).")> Public Property DataSource As IEnumerable(Of Object)
        Set(value As IEnumerable(Of Object))
            _DataSource = value
            RefreshInterface()
        End Set
        Get
            Return _DataSource
        End Get
    End Property

    ''' <summary>
    ''' Recomputes Count() on every read and, as a side effect, writes the total into Total_Item, so
    ''' any code that reads Count also refreshes that label; with no source it reports 0.
    ''' </summary>
    <Browsable(True), Category("Info"), Description("(Get) The Count as Integer.")> Public ReadOnly Property Count As Integer
        Get
            Dim tmpC As Integer = 0
            If Not IsNothing(DataSource) Then
                tmpC = DataSource.Count()
            End If

            Total_Item.Text = tmpC
            Return tmpC
        End Get
    End Property

    Private _AutomaticRefresh As Boolean
    ''' <summary>
    ''' When True, Save and Delete click the Refresh button after raising their host events, so the
    ''' combo is reloaded from the source.
    ''' </summary>
    <Browsable(True), Category("Info"), Description("(Set|Get) The AutomaticRefresh as Boolean.")>
    Public Property AutomaticRefresh As Boolean
        Set(value As Boolean)
            _AutomaticRefresh = value
        End Set
        Get
            Return _AutomaticRefresh
        End Get
    End Property
    Private _HelpForm As Windows.Forms.Form
    ''' <summary>
    ''' Shown by the Help button; a disposed form is replaced by a new instance of its runtime type,
    ''' which Activator.CreateInstance can only build if that type has a public parameterless
    ''' constructor.
    ''' </summary>
    <Browsable(True), Category("Info"), Description("(Set|Get) The HelpForm as System.Windows.Forms.Form.")>
    Public Property HelpForm As Windows.Forms.Form
        Set(value As Windows.Forms.Form)
            _HelpForm = value
        End Set
        Get
            Return _HelpForm
        End Get
    End Property


    Private _SelectedItem As Object
    ''' <summary>
    ''' Writes the item's text into the combo's edit text and reapplies RefreshInterface; a Nothing
    ''' value is stored but leaves the combo text as it was, and SelectedIndex is neither looked up
    ''' nor changed.
    ''' </summary>
    <Browsable(True), Category("Selection"), Description("(Set|Get) The SelectedItem as Object.")> Public Property SelectedItem As Object
        Set(value As Object)

            _SelectedItem = value

            If Not IsNothing(value) Then
                Input_Data.Text = value.ToString()
            End If

            RefreshInterface()
        End Set
        Get
            Return _SelectedItem
        End Get
    End Property

    Private _SelectedIndex As Integer
    ''' <summary>
    ''' _SelectedIndex keeps the value exactly as given, even when out of range; the wrapped value
    ''' goes to Input_Index, whose TextChanged handler sets this property again, so the stored value
    ''' catches up.
    ''' </summary>
    <Browsable(True), Category("Selection"), Description("(Set|Get) The SelectedIndex as Integer.")> Public Property SelectedIndex As Integer
        Set(value As Integer)
            _SelectedIndex = value
            ' With no source only the raw value is stored and nothing on screen changes.
            If IsNothing(DataSource) Then Exit Property

            If Count > 0 Then
                ' Any value of 0 or less becomes Count and then fails the next check and becomes
                ' 0; any value of Count or more becomes 0. With 5 items: -1 gives 5 then 0, 5
                ' gives 0, and 3 stays 3, so Next from the last item goes to the first while Back
                ' from the first stays put.
                If Not value > 0 Then
                    value = Count
                End If
                If Not value < Count Then
                    value = 0
                End If
                ' This assignment runs RefreshInterface, which enables every navigation button, so
                ' the enables below must come after it to take effect.
                SelectedItem = DataSource(value)
                ' With one item there is nowhere to go; otherwise only the buttons that would lead
                ' off either end are disabled.
                If Count = 1 Then
                    Me.Btn_First.Enabled = False
                    Me.Btn_Back.Enabled = False
                    Me.Btn_Next.Enabled = False
                    Me.Btn_Last.Enabled = False
                Else
                    If value = 0 Then
                        Me.Btn_First.Enabled = False
                        Me.Btn_Back.Enabled = False
                        Me.Btn_Next.Enabled = True
                        Me.Btn_Last.Enabled = True
                    ElseIf value = Count - 1 Then
                        Me.Btn_Next.Enabled = False
                        Me.Btn_Last.Enabled = False
                        Me.Btn_First.Enabled = True
                        Me.Btn_Back.Enabled = True
                    Else
                        Me.Btn_Next.Enabled = True
                        Me.Btn_Last.Enabled = True
                        Me.Btn_First.Enabled = True
                        Me.Btn_Back.Enabled = True
                    End If
                End If

                ' Setting the combo index raises Input_Data_SelectedIndexChanged, which sets
                ' SelectedIndex again; the check ends that loop. Before Refresh has filled the
                ' combo it has no item at that index, and only the index box moves.
                If Not Input_Data.SelectedIndex = value And value < Input_Data.Items.Count Then
                    Input_Data.SelectedIndex = value
                End If
                ' Writing the index box raises Input_Index_TextChanged, which updates the property
                ' grid and raises SelectedIndexChanged to the host.
                Input_Index.Text = value
            End If
        End Set
        Get
            Return _SelectedIndex
        End Get
    End Property

    ''' <summary>
    ''' Optional grid that Info and index changes point at the selected item; when none is set those
    ''' steps are skipped.
    ''' </summary>
    Private _PropertyObject As DevComponents.DotNetBar.AdvPropertyGrid
    <Browsable(True), Category("Pointer"), Description("(Set|Get) The PropertyObject as DevComponents.DotNetBar.AdvPropertyGrid.")> Public Property _
        PropertyObject As DevComponents.DotNetBar.AdvPropertyGrid
        Set(value As DevComponents.DotNetBar.AdvPropertyGrid)
            _PropertyObject = value
        End Set
        Get
            Return _PropertyObject
        End Get
    End Property
    Private _AddingNewItem As Boolean
    ''' <summary>
    ''' Set by New and cleared by Delete, each only when a source exists; in this class Save leaves
    ''' it set, and the control only records it for the host.
    ''' </summary>
    <Browsable(True), Category("Operation"), Description("(Set|Get) The AddingNewItem as Boolean.")> Public Property _
        AddingNewItem As Boolean
        Set(value As Boolean)
            _AddingNewItem = value
        End Set
        Get
            Return _AddingNewItem
        End Get
    End Property
#End Region


    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs) Handles Btn_Refresh.Click
        ' The host event runs first, so a handler can replace DataSource before the reload reads
        ' it.
        RaiseEvent RefreshClick(sender, e)
        ' A reload already running is not restarted, and a source with no items leaves the combo
        ' untouched.
        If BW_Initialisor.IsBusy Then Exit Sub

        If Not IsNothing(DataSource) Then
            If DataSource.Count() - 1 >= 0 Then
                Me.Input_Data.Items.Clear()
                BW_Initialisor.RunWorkerAsync()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid is pointed at the item before InfoClick is raised, so handlers find it already
    ''' selected.
    ''' </summary>
    Private Sub Btn_Info_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Info.Click
        If Not IsNothing(SelectedItem) Then
            If Not IsNothing(Me.PropertyObject) Then
                Me.PropertyObject.SelectedObject = SelectedItem
            End If
        End If

        RaiseEvent InfoClick(sender, e)
    End Sub

    Private Sub Btn_First_Click(sender As Object, e As EventArgs) Handles Btn_First.Click
        If Not IsNothing(DataSource) Then
            ' 0 wraps through Count and back to 0 in the setter, so First lands on the first item.
            SelectedIndex = 0
        End If
        RaiseEvent FirstClick(sender, e)
    End Sub

    Private Sub Btn_Back_Click(sender As Object, e As EventArgs) Handles Btn_Back.Click
        If Not IsNothing(DataSource) Then
            ' From index 0 this passes -1, which the setter turns into 0.
            SelectedIndex -= 1
        End If
        RaiseEvent BackClick(sender, e)
    End Sub

    Private Sub Btn_Next_Click(sender As Object, e As EventArgs) Handles Btn_Next.Click
        If Not IsNothing(DataSource) Then
            ' From the last index this passes Count, which the setter wraps to 0.
            SelectedIndex += 1
        End If
        RaiseEvent NextClick(sender, e)
    End Sub

    Private Sub Btn_Last_Click(sender As Object, e As EventArgs) Handles Btn_Last.Click
        If Not IsNothing(DataSource) Then
            ' With an empty source this passes -1, and the setter changes nothing because Count is
            ' 0.
            SelectedIndex = Count - 1
        End If
        RaiseEvent LastClick(sender, e)
    End Sub

    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click
        If Not IsNothing(DataSource) Then
            AddingNewItem = True
        End If
        Me.Bar1.SuspendLayout()
        Me.Btn_Add.Enabled = False
        Me.Btn_Save.Enabled = True
        Me.Btn_Delete.Enabled = True
        ' Refresh stays disabled until Save or Delete, so a reload cannot replace the items in the
        ' middle of an add.
        Me.Btn_Refresh.Enabled = False

        Me.Btn_Save.Visible = True
        Me.Btn_Delete.Visible = True
        Me.Bar1.ResumeLayout()

        Me.Bar1.Refresh()

        RaiseEvent NewClick(sender, e)
    End Sub

    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Me.Btn_Add.Enabled = True
        Me.Btn_Refresh.Enabled = True
        RaiseEvent SaveClick(sender, e)
        ' Refresh was enabled just above, before this simulated click.
        If Me.AutomaticRefresh Then
            Me.Btn_Refresh.RaiseClick()
        End If
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Me.Btn_Add.Enabled = True

        If Not IsNothing(DataSource) Then
            AddingNewItem = False
        End If

        Me.Btn_Refresh.Enabled = True
        RaiseEvent DeleteClick(sender, e)
        If Me.AutomaticRefresh Then
            Me.Btn_Refresh.RaiseClick()
        End If
    End Sub

    Private Sub Input_Index_TextChanged(sender As System.Object, e As System.EventArgs) Handles Input_Index.TextChanged
        ' Val reads the leading number and gives 0 for text without one, so "3x" selects 3 and an
        ' empty box selects 0; CInt rounds any fraction.
        Dim idx As Integer = CInt(Val(Input_Index.Text))

        ' The check ends the loop with the SelectedIndex setter, which writes this box, and it
        ' brings the stored index into line with the wrapped value shown.
        If Not SelectedIndex = idx Then SelectedIndex = idx

        If Not IsNothing(Me.PropertyObject) Then
            Me.PropertyObject.SelectedObject = SelectedItem
        End If

        ' This handler is the only place the control raises SelectedIndexChanged, so the host
        ' hears of every index change that alters the box text, whether typed or set in code.
        RaiseEvent SelectedIndexChanged(sender, e)
    End Sub

    Private Sub Btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Help.Click
        If Not IsNothing(HelpForm) Then
            ' Closing the help window disposed it, so a new one of the same kind is shown.
            If HelpForm.IsDisposed Then HelpForm = Activator.CreateInstance(HelpForm.GetType())
            HelpForm.Show()
        End If
        RaiseEvent HelpClick(sender, e)
    End Sub

#Region "  Backgroud Worker  "

    Private Sub Input_Data_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Input_Data.SelectedIndexChanged
        ' Picking an item in the combo moves the control's index; the setter's own check keeps it
        ' from writing the combo back.
        Me.SelectedIndex = Input_Data.SelectedIndex
    End Sub

    Private Sub BW_Initialisor_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW_Initialisor.DoWork
        If IsNothing(DataSource) Then Exit Sub
        ' Sources with fewer than two items are not loaded here; the completion handler sees the
        ' count mismatch and fills the combo itself.
        If DataSource.Count() - 1 <= 0 Then Exit Sub

        For idx As Integer = 0 To DataSource.Count() - 1
            Dim itm As Object = DataSource(idx)

            ' Nothing entries are skipped because the combo's item list rejects them.
            If Not IsNothing(itm) Then
                ' The combo belongs to the UI thread, so the item is added there.
                Me.Invoke(New MethodInvoker(Sub() Input_Data.Items.Add(itm)))
            End If

            idx += 1
        Next
    End Sub

    Private Sub BW_Initialisor_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW_Initialisor.RunWorkerCompleted
        ' Comparing counts catches any load that fell short, including the one-item case, and
        ' reloads every item directly on the UI thread.
        If Not Input_Data.Items.Count - 1 = DataSource.Count() - 1 Then
            Input_Data.Items.Clear()
            For Each Itm As Object In DataSource
                ' ComboBox.Items.Add throws on Nothing; the empty Catch skips such entries and
                ' keeps the rest.
                Try
                    Input_Data.Items.Add(Itm)

                Catch ex As Exception
                End Try
            Next

            ' Selecting the first entry raises Input_Data_SelectedIndexChanged and so moves the
            ' control to index 0.
            Input_Data.SelectedIndex = 0
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Chooses one of three layouts from whether DataSource is set and whether it holds items.
    ''' Because Count is 0 for a missing source, these branches cover every case that can arise, and
    ''' reading Count also updates Total_Item.
    ''' </summary>
    Private Sub RefreshInterface()
        ' Layout is suspended so that the many visibility changes are laid out once, at
        ' ResumeLayout.
        Me.Bar1.SuspendLayout()
        Dim tmpIsNotNothing As Boolean = Not IsNothing(DataSource)
        Dim tmpContainteam As Boolean = Count() > 0

        ' A source with items gets every button and separator enabled and shown; SelectedIndex
        ' later disables the navigation buttons at the ends.
        If tmpIsNotNothing And tmpContainteam Then
            Me.Btn_Add.Enabled = True
            Me.Btn_Save.Enabled = True
            Me.Btn_Delete.Enabled = True
            Me.Btn_First.Enabled = True
            Me.Btn_Back.Enabled = True
            Me.Btn_Next.Enabled = True
            Me.Btn_Last.Enabled = True
            Me.Btn_Help.Enabled = True
            Me.Btn_Info.Enabled = True
            Me.Btn_Refresh.Enabled = True

            Me.L_Seperator_Info.Visible = True
            Me.L_Seperator_Index_In.Visible = True
            Me.L_Seperator_Index_Out.Visible = True
            Me.L_Seperator_Current.Visible = True
            Me.L_Sperator_Situation.Visible = True

            Me.Btn_Add.Visible = True
            Me.Btn_Save.Visible = True
            Me.Btn_Delete.Visible = True
            Me.Btn_First.Visible = True
            Me.Btn_Back.Visible = True
            Me.Btn_Next.Visible = True
            Me.Btn_Last.Visible = True
            Me.Btn_Help.Visible = True
            Me.Btn_Info.Visible = True
            Me.Btn_Refresh.Visible = True

        ElseIf tmpIsNotNothing And Not tmpContainteam Then
            Me.Btn_Add.Enabled = True
            Me.Btn_Save.Enabled = True
            Me.Btn_Delete.Enabled = True
            Me.Btn_First.Enabled = False
            Me.Btn_Back.Enabled = False
            Me.Btn_Next.Enabled = False
            Me.Btn_Last.Enabled = False
            Me.Btn_Help.Enabled = True
            Me.Btn_Info.Enabled = True
            Me.Btn_Refresh.Enabled = True

            Me.L_Seperator_Info.Visible = True
            Me.L_Seperator_Index_In.Visible = False
            Me.L_Seperator_Index_Out.Visible = False
            Me.L_Seperator_Current.Visible = False
            Me.L_Sperator_Situation.Visible = True

            Me.Btn_Add.Visible = True
            Me.Btn_Save.Visible = True
            Me.Btn_Delete.Visible = True
            Me.Btn_First.Visible = False
            Me.Btn_Back.Visible = False
            Me.Btn_Next.Visible = False
            Me.Btn_Last.Visible = False
            Me.Btn_Help.Visible = True
            Me.Btn_Info.Visible = True
            Me.Btn_Refresh.Visible = True

        ElseIf Not tmpIsNotNothing And Not tmpContainteam Then
            Me.Btn_Add.Enabled = False
            Me.Btn_Save.Enabled = False
            Me.Btn_Delete.Enabled = False
            Me.Btn_First.Enabled = False
            Me.Btn_Back.Enabled = False
            Me.Btn_Next.Enabled = False
            Me.Btn_Last.Enabled = False
            Me.Btn_Help.Enabled = True
            Me.Btn_Info.Enabled = True
            Me.Btn_Refresh.Enabled = True

            Me.L_Seperator_Info.Visible = True
            Me.L_Seperator_Index_In.Visible = False
            Me.L_Seperator_Index_Out.Visible = False
            Me.L_Seperator_Current.Visible = False
            Me.L_Sperator_Situation.Visible = True

            Me.Btn_Add.Visible = False
            Me.Btn_Save.Visible = False
            Me.Btn_Delete.Visible = False
            Me.Btn_First.Visible = False
            Me.Btn_Back.Visible = False
            Me.Btn_Next.Visible = False
            Me.Btn_Last.Visible = False
            Me.Btn_Help.Visible = True
            Me.Btn_Info.Visible = True
            Me.Btn_Refresh.Visible = True

        End If
        Me.Bar1.ResumeLayout()
    End Sub

End Class
