Imports System.ComponentModel
Imports DevComponents.DotNetBar

''' <summary>
''' (Designed) Bar Collection. Supports development of bar and display windows
''' </summary>
''' <remarks></remarks>
Public Class NavBar
    Inherits System.Windows.Forms.UserControl

#Region "Constructors"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region

#Region "Event"
    ''' <summary>
    ''' Event to indicate that the refresh button, the databound object for Input_Data has been clicked.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the Button refresh is clicked")>
    Public Event RefreshClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the First button for the current data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Navigation"),
    System.ComponentModel.Description("Action triggered when the Button First is clicked")>
    Public Event FirstClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Back button for the current data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Navigation"),
    System.ComponentModel.Description("Action triggered when the Button Back is clicked")>
    Public Event BackClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Next button for the current data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Navigation"),
    System.ComponentModel.Description("Action triggered when the Button Next is clicked")>
    Public Event NextClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Last button for the current data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Navigation"),
    System.ComponentModel.Description("Action triggered when the Button Last is clicked")>
    Public Event LastClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the New button for the future data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the Button New is clicked")>
    Public Event NewClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Save button for the current data index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the Button Save is clicked")>
    Public Event SaveClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Delete button for the currentdata index has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the Button Delete is clicked")>
    Public Event DeleteClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Info button for the current data has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the Button Info is clicked")>
    Public Event InfoClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Selected Index of the DataSoruce has been changed
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the SelectedIndex has changed")>
    Public Event SelectedIndexChanged As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that the Help button for the current help has been clicked
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the button Help has been clicked")>
    Public Event HelpClick As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Event to indicate that has changed of langue for the current unit
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    <System.ComponentModel.CategoryAttribute("Operation"),
    System.ComponentModel.Description("Action triggered when the langue has been changed")>
    Public Event LangueChanged As EventHandler(Of EventArgs)


#End Region

#Region "Functions"
    Private Sub NavBar_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub
#End Region

#Region "Property"

    ''' <summary>
    ''' DataSource
    ''' </summary>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Info"),
    System.ComponentModel.Description("(Set|Get) The DataSource as IEnumerable(Of Object).")>
    Public Property DataSource As IEnumerable(Of Object)
        Get
            Return _DataSource
        End Get
        Set(value As IEnumerable(Of Object))
            _DataSource = value
            ' Setting the source only updates the buttons; the index is not reset and Input_Data
            ' is refilled only by the refresh button.
            RefreshInterface()
        End Set
    End Property
    Private _DataSource As IEnumerable(Of Object)
    ''' <summary>
    ''' Indicate how many items there are in the DataSource (Get)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Info"),
    System.ComponentModel.Description("(Get) The Count as Integer.")>
    Public ReadOnly Property Count As Integer
        Get
            Dim _Count As Integer = 0

            If IsNothing(DataSource) Then
            Else
                ' Enumerable.Count walks the whole sequence unless it is a collection, and the
                ' setters below read Count several times per change.
                _Count = DataSource.Count
            End If

            ' Reading Count also rewrites the total label with the highest zero-based index: 5
            ' items show 4, no source shows -1.
            Total_Item.Text = _Count - 1

            Return _Count
        End Get
    End Property
    ''' <summary>
    ''' (True|False) Automatically Refresh the Datasource when the changes became.<br></br>
    ''' This function need the ButtonItem Btn_Refresh. This button is activated when you click on
    ''' the Save or Delete Button.<br></br>
    ''' If the property <B>AutomaticRefresh</B> is <B>True</B> then the
    ''' Btn_Refresh_Click will be Run. <br></br>
    ''' Btn_Refresh extract the data from the <I>DataSource</I> and load the combobox of DataSource.
    ''' </summary>
    ''' <remarks></remarks>
    <System.ComponentModel.DefaultValue(True),
    Browsable(True),
    CategoryAttribute("Info"),
    System.ComponentModel.Description("(Set|Get) The AutomaticRefresh as Boolean.")>
    Public Property AutomaticRefresh As Boolean = True

    ''' <summary>
    ''' (Set|Get) The HelpForm as Windows.Forms.Form
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Info"),
    System.ComponentModel.Description("(Set|Get) The HelpForm as System.Windows.Forms.Form.")>
    Public Property HelpForm As Windows.Forms.Form
    ''' <summary>
    ''' (Set|Get) The SelectedItem as Object. Indicate wich item is selected.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Selection"),
    System.ComponentModel.Description("(Set|Get) The SelectedItem as Object.")>
    Public Property SelectedItem As Object
        Get
            Return _SelectedItem
        End Get
        Set(value As Object)
            _SelectedItem = value

            If IsNothing(value) Then
            Else
                ' Nothing leaves the combo text as it was. Setting the item does not change
                ' SelectedIndex.
                Input_Data.Text = value.ToString
            End If

            RefreshInterface()
        End Set
    End Property
    Private _SelectedItem As Object

    ''' <summary>
    ''' (Set|Get) The SelectedIndex as Integer. Indicate wich index has been selected.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Selection"),
    System.ComponentModel.Description("(Set|Get) The SelectedIndex as Integer.")>
    Public Property SelectedIndex As Integer
        Get
            Return _SelectedIndex
        End Get
        Set(value As Integer)
            ' The raw value is stored before the range check, so the getter returns what was
            ' assigned, e.g. -1 after Back from 0, while the item shown is the wrapped one.
            _SelectedIndex = value

            If IsNothing(DataSource) Then
            Else
                ' With an empty source only the stored value changes; buttons, combo and index box
                ' keep their state.
                If Count > 0 Then

                    ' Indexes at or below 0 and at or above Count both end at 0. With Count 5: -1
                    ' becomes 5 then 0, 0 becomes 5 then 0, 3 stays 3, 5 becomes 0.
                    If value > 0 Then
                    Else
                        value = Count
                    End If

                    If value < Count Then
                    Else
                        value = 0
                    End If

                    ' The SelectedItem setter calls RefreshInterface, which re-enables every
                    ' navigation button while Count is above 0, so the enabling below must come
                    ' after this line or it is overwritten.
                    SelectedItem = DataSource.ElementAtOrDefault(value)

                    ' With a single record every navigation button is disabled.
                    If Count = 1 Then
                        Btn_First.Enabled = False
                        Btn_Back.Enabled = False
                        Btn_Next.Enabled = False
                        Btn_Last.Enabled = False
                    Else
                        If value = 0 Then
                            Btn_First.Enabled = False
                            Btn_Back.Enabled = False
                            Btn_Next.Enabled = True
                            Btn_Last.Enabled = True
                        ElseIf value = Count Then
                            Btn_Next.Enabled = False
                            Btn_Last.Enabled = False
                            Btn_First.Enabled = True
                            Btn_Back.Enabled = True
                        Else
                            Btn_Next.Enabled = True
                            Btn_Last.Enabled = True
                            Btn_First.Enabled = True
                            Btn_Back.Enabled = True
                        End If
                    End If

                    Try
                        ' Input_Data.SelectedIndexChanged sets SelectedIndex again, so the combo
                        ' is only assigned when its index differs and it has items. Errors from
                        ' the assignment, such as an index past items not yet loaded, are ignored.
                        If Not Input_Data.SelectedIndex = value And Input_Data.Items.Count - 1 > -1 Then
                            Input_Data.SelectedIndex = value
                        End If
                    Catch ex As Exception

                    End Try

                    ' Assigning the text raises Input_Index_TextChanged, which sets SelectedIndex
                    ' again only when the stored value differs, and raises SelectedIndexChanged to
                    ' the host.
                    Input_Index.Text = value
                Else
                End If
            End If
        End Set
    End Property
    Private _SelectedIndex As Integer
    ''' <summary>
    ''' (Set|Get) The PropertyObject as DotNetBar.AdvPropertyGrid. Look at the DotNetBar.AdvPropertyGrid for more information.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Pointer"),
    System.ComponentModel.Description("(Set|Get) The PropertyObject as DevComponents.DotNetBar.AdvPropertyGrid.")>
    Public Property PropertyObject As AdvPropertyGrid
    ''' <summary>
    ''' (Set|Get) the AddingNewItem as Boolean. Indicate if it's an edition mode or new mode.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Browsable(True),
    CategoryAttribute("Operation"),
    System.ComponentModel.Description("(Set|Get) The AddingNewItem as Boolean.")>
    Public Property AddingNewItem As Boolean
#End Region

#Region "Button Action"

    Private Sub Btn_Refresh_Click(sender As Object, e As EventArgs) Handles Btn_Refresh.Click
        RaiseEvent RefreshClick(sender, e)

        ' While the worker is still filling Input_Data, a click only raises RefreshClick and no
        ' second reload is queued.
        If BW_Initialisor.IsBusy Then
        Else
            If IsNothing(DataSource) Then
            Else
                ' An empty source leaves Input_Data untouched, so its old items stay listed.
                If DataSource.Count - 1 > -1 Then
                    ' The list is cleared first because the worker only appends items.
                    Input_Data.Items.Clear()
                    BW_Initialisor.RunWorkerAsync()
                End If
            End If
        End If
    End Sub

    Private Sub Btn_Info_Click(sender As Object, e As EventArgs) Handles Btn_Info.Click
        If IsNothing(SelectedItem) Then
        Else
            If IsNothing(PropertyObject) Then
            Else
                ' The selected item is pushed to the grid before InfoClick so a handler sees it
                ' already shown.
                PropertyObject.SelectedObject = SelectedItem
            End If
        End If

        RaiseEvent InfoClick(sender, e)
    End Sub

    Private Sub Btn_First_Click(sender As Object, e As EventArgs) Handles Btn_First.Click
        If IsNothing(DataSource) Then
        Else
            SelectedIndex = 0
        End If

        RaiseEvent FirstClick(sender, e)
    End Sub
    Private Sub Btn_Back_Click(sender As Object, e As EventArgs) Handles Btn_Back.Click
        If IsNothing(DataSource) Then
        Else
            ' Back on the first record sets -1, which wraps back to 0.
            SelectedIndex -= 1
        End If

        RaiseEvent BackClick(sender, e)
    End Sub
    Private Sub Btn_Next_Click(sender As Object, e As EventArgs) Handles Btn_Next.Click
        If IsNothing(DataSource) Then
        Else
            ' Next on the last record sets Count, which wraps to 0.
            SelectedIndex += 1
        End If

        RaiseEvent NextClick(sender, e)
    End Sub
    Private Sub Btn_Last_Click(sender As Object, e As EventArgs) Handles Btn_Last.Click
        If IsNothing(DataSource) Then
        Else
            ' Last uses Count - 1; with an empty source the setter makes no change.
            SelectedIndex = Count - 1
        End If

        RaiseEvent LastClick(sender, e)
    End Sub

    ''' <summary>
    ''' Add new row and trigger the RaiseEvent
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Btn_Add_Click(sender As Object, e As EventArgs) Handles Btn_Add.Click

        If IsNothing(DataSource) Then
        Else
            ' AddingNewItem only changes when a source exists, but the buttons switch to add mode
            ' either way.
            AddingNewItem = True
        End If

        ' Layout is suspended so the four state changes are laid out in one pass.
        Bar1.SuspendLayout()
        Btn_Add.Enabled = False
        Btn_Save.Enabled = True
        Btn_Delete.Enabled = True
        Btn_Refresh.Enabled = False

        Btn_Save.Visible = True
        Btn_Delete.Visible = True
        Bar1.ResumeLayout()
        Bar1.Refresh()
        RaiseEvent NewClick(sender, e)
    End Sub
    Private Sub Btn_Save_Click(sender As Object, e As EventArgs) Handles Btn_Save.Click
        Btn_Add.Enabled = True
        Btn_Refresh.Enabled = True
        RaiseEvent SaveClick(sender, e)

        ' RaiseClick runs Btn_Refresh_Click, so the host receives SaveClick and then RefreshClick.
        If AutomaticRefresh Then Btn_Refresh.RaiseClick()

        Bar1.ResumeLayout()
        Bar1.Refresh()
    End Sub
    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Btn_Add.Enabled = True

        If IsNothing(DataSource) Then
        Else
            ' Delete leaves add mode when a source exists.
            AddingNewItem = False
        End If

        Btn_Refresh.Enabled = True
        RaiseEvent DeleteClick(sender, e)

        ' As with Save, the host receives DeleteClick and then RefreshClick.
        If AutomaticRefresh Then Btn_Refresh.RaiseClick()
    End Sub

    Private Sub Input_Index_TextChanged(sender As Object, e As EventArgs) Handles Input_Index.TextChanged
        ' Val reads leading digits only: text that is empty or not numeric gives 0, "3a" gives 3,
        ' and a decimal is rounded to even when converted, so "2.5" gives 2.
        Dim _Index As Integer = Val(Input_Index.Text)

        If SelectedIndex = _Index Then
        Else
            SelectedIndex = _Index
        End If

        If IsNothing(PropertyObject) Then
        Else
            ' The property grid is updated on every text change, even when the index stays the
            ' same.
            PropertyObject.SelectedObject = SelectedItem
        End If

        RaiseEvent SelectedIndexChanged(sender, e)
    End Sub

    Private Sub Btn_Help_Click(sender As Object, e As EventArgs) Handles Btn_Help.Click
        If IsNothing(HelpForm) Then
        Else
            ' Closing the help window disposed it, so a new one of the same kind is shown.
            If HelpForm.IsDisposed Then HelpForm = Activator.CreateInstance(HelpForm.GetType())
            HelpForm.Show()
        End If

        RaiseEvent HelpClick(sender, e)
    End Sub

    Private Sub Input_Data_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Input_Data.SelectedIndexChanged
        ' When text is typed without picking an entry the combo reports -1, which the
        ' SelectedIndex rule turns into 0.
        SelectedIndex = Input_Data.SelectedIndex
    End Sub
#End Region

#Region "BackgroundWorker"
    Private Sub BW_Initialisor_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BW_Initialisor.DoWork
        If IsNothing(DataSource) Then
        Else
            If DataSource.Count - 1 > -1 Then
                For i As Integer = 0 To DataSource.Count - 1
                    ' Nothing elements are skipped here, which makes the item count differ from
                    ' the source and triggers the refill on completion.
                    Dim _Object = DataSource(i)

                    If IsNothing(_Object) Then
                    Else
                        ' The combo belongs to the UI thread, so the item is added there.
                        Invoke(New MethodInvoker(Sub() Input_Data.Items.Add(_Object)))
                    End If

                    i += 1

                Next
            End If
        End If
    End Sub

    Private Sub BW_Initialisor_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BW_Initialisor.RunWorkerCompleted

        If Input_Data.Items.Count - 1 = DataSource.Count - 1 Then
        Else
            Input_Data.Items.Clear()

            For Each _Object As Object In DataSource
                Try
                    Input_Data.Items.Add(_Object)
                Catch ex As Exception

                End Try

            Next
        End If

    End Sub
#End Region

#Region "Refresh Control"
    ''' <summary>
    ''' Three states: a source with items shows everything; an empty source hides navigation; no
    ''' source also hides Add, Save and Delete. Help, Info and Refresh stay enabled and visible in
    ''' all of them.
    ''' </summary>
    Private Sub RefreshInterface()
        Bar1.SuspendLayout()
        Dim _IsNotNothing As Boolean = If(IsNothing(DataSource), False, True)
        ' Reading Count here also updates the total label. No source always gives 0, so the fourth
        ' combination never occurs.
        Dim _CountGreater0 As Boolean = If(Count > 0, True, False)

        If _IsNotNothing = True AndAlso _CountGreater0 = True Then
            '#Btn
            Btn_Add.Enabled = True
            Btn_Save.Enabled = True
            Btn_Delete.Enabled = True
            Btn_First.Enabled = True
            Btn_Back.Enabled = True
            Btn_Next.Enabled = True
            Btn_Last.Enabled = True
            Btn_Help.Enabled = True
            Btn_Info.Enabled = True
            Btn_Refresh.Enabled = True

            '#Label
            L_Seperator_Info.Visible = True
            L_Seperator_Index_In.Visible = True
            L_Seperator_Index_Out.Visible = True
            L_Seperator_Current.Visible = True
            L_Sperator_Situation.Visible = True

            '#BaseItem
            Btn_Add.Visible = True
            Btn_Save.Visible = True
            Btn_Delete.Visible = True
            Btn_First.Visible = True
            Btn_Back.Visible = True
            Btn_Next.Visible = True
            Btn_Last.Visible = True
            Btn_Help.Visible = True
            Btn_Info.Visible = True
            Btn_Refresh.Visible = True

        ElseIf _IsNotNothing = True And _CountGreater0 = False Then
            '#Btn
            Btn_Add.Enabled = True
            Btn_Save.Enabled = True
            Btn_Delete.Enabled = True
            Btn_First.Enabled = False
            Btn_Back.Enabled = False
            Btn_Next.Enabled = False
            Btn_Last.Enabled = False
            Btn_Help.Enabled = True
            Btn_Info.Enabled = True
            Btn_Refresh.Enabled = True

            '#Label
            L_Seperator_Info.Visible = True
            L_Seperator_Index_In.Visible = False
            L_Seperator_Index_Out.Visible = False
            L_Seperator_Current.Visible = False
            L_Sperator_Situation.Visible = True

            '#BaseItem
            Btn_Add.Visible = True
            Btn_Save.Visible = True
            Btn_Delete.Visible = True
            Btn_First.Visible = False
            Btn_Back.Visible = False
            Btn_Next.Visible = False
            Btn_Last.Visible = False
            Btn_Help.Visible = True
            Btn_Info.Visible = True
            Btn_Refresh.Visible = True
        ElseIf _IsNotNothing = False AndAlso _CountGreater0 = False Then
            '#Btn
            Btn_Add.Enabled = False
            Btn_Save.Enabled = False
            Btn_Delete.Enabled = False
            Btn_First.Enabled = False
            Btn_Back.Enabled = False
            Btn_Next.Enabled = False
            Btn_Last.Enabled = False
            Btn_Help.Enabled = True
            Btn_Info.Enabled = True
            Btn_Refresh.Enabled = True


            '#Label
            L_Seperator_Info.Visible = True
            L_Seperator_Index_In.Visible = False
            L_Seperator_Index_Out.Visible = False
            L_Seperator_Current.Visible = False
            L_Sperator_Situation.Visible = True

            '#BaseItem
            Btn_Add.Visible = False
            Btn_Save.Visible = False
            Btn_Delete.Visible = False
            Btn_First.Visible = False
            Btn_Back.Visible = False
            Btn_Next.Visible = False
            Btn_Last.Visible = False
            Btn_Help.Visible = True
            Btn_Info.Visible = True
            Btn_Refresh.Visible = True
        End If
        Bar1.ResumeLayout()
    End Sub
#End Region
End Class
