Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's steps on a thread of their own, the program's one UI thread with its own default
''' forms, and answers the dialogs that open meanwhile: the disclaimer is accepted (or declined),
''' User Information is filled in and saved, a file dialog takes FilePath, the print dialog is
''' confirmed, and a message box, or a print preview once it has its pages, is closed with its
''' caption kept in Captions.
''' </summary>
Module FormRunner

    Public Captions As New List(Of String)
    Public DeclineDisclaimer As Boolean
    Public UserName, UserCode, FilePath As String

    Public Sub RunOnUiThread(ByVal Steps As Action)
        Dim Failure As Exception = Nothing
        Captions.Clear()
        GetOut = 0
        Dim UiThread As New Thread(Sub()
                                       Dim Answerer As New System.Windows.Forms.Timer With {.Interval = 50}
                                       AddHandler Answerer.Tick, AddressOf AnswerDialogs
                                       Answerer.Start()
                                       Try
                                           Steps()
                                       Catch ex As Exception
                                           Failure = ex
                                       Finally
                                           Answerer.Dispose()
                                           For Each Open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                               Open.Dispose()
                                           Next
                                       End Try
                                   End Sub)
        UiThread.SetApartmentState(ApartmentState.STA)
        UiThread.Start()
        UiThread.Join()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' frmMain as the start creates it, shown, with its disclaimer answered.
    ''' </summary>
    Public Function ShowMain() As frmMain
        Dim Main As frmMain = frmMain.Instance
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not Dialog.Modal OrElse Not Dialog.Visible Then Continue For
            If TypeOf Dialog Is frmDisclaimer Then
                If DeclineDisclaimer Then CType(Dialog, frmDisclaimer).btnDecline.PerformClick() Else CType(Dialog, frmDisclaimer).btnAccept.PerformClick()
            ElseIf TypeOf Dialog Is frmCREATEUSER Then
                CType(Dialog, frmCREATEUSER).TextBoxName.Text = UserName
                CType(Dialog, frmCREATEUSER).TextBoxCode.Text = UserCode
                CType(Dialog, frmCREATEUSER).btnSave.PerformClick()
            ElseIf Dialog.Text = "Save As" OrElse Dialog.Text = "Open" Then
                Dialog.Controls.OfType(Of ComboBox).First(Function(Box) Box.DropDownStyle = ComboBoxStyle.DropDown).Text = FilePath
                Dialog.Controls.OfType(Of Button).First(Function(Button) Button.Text = "Save" OrElse Button.Text = "Open").PerformClick()
            ElseIf Dialog.Text = "Print" Then
                Dialog.Controls.OfType(Of Button).First(Function(Button) Button.Text = "OK").PerformClick()
            ElseIf TypeOf Dialog Is PrintPreviewDialog AndAlso Not HasPages(CType(Dialog, PrintPreviewDialog).PrintPreviewControl) Then
                Continue For
            Else
                Captions.Add(Dialog.Text)
                Dialog.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' A preview keeps StartPage below its page count only once it has drawn its pages.
    ''' </summary>
    Private Function HasPages(ByVal Preview As PrintPreviewControl) As Boolean
        Dim Shown As Integer = Preview.StartPage
        Preview.StartPage = Integer.MaxValue
        HasPages = Preview.StartPage < Integer.MaxValue
        Preview.StartPage = Shown
    End Function

End Module
