Imports System.IO
Imports System.Reflection
Imports System.Text
Imports iTextSharp.text.pdf

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Makes the program's forms as the program does once its start is past the licence check, which
''' stays in force: no test registers the program. Controls' events are raised as a user's click
''' or typing raises them, so the handlers run through the program's own wiring.
''' </summary>
Public Module TestEnvironment

    ''' <summary>
    ''' The default instance that My.Application shows as main form: the modules reach it as
    ''' MainForm. A new one for each call.
    ''' </summary>
    Public Function NewMainForm() As MainForm
        ' No family is chosen at the program's start.
        FunzioniUnitSelection.TIPO_DATO_DA_RICERCARE = Definitions.DATA_TYPE.NONE
        RenlaZo.My.MyProject.Forms.MainForm = Nothing
        Dim form As MainForm = RenlaZo.My.MyProject.Forms.MainForm
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Raises an event of a control as the user would, e.g. Raise(form.picGo, "Click").
    ''' </summary>
    Public Sub Raise(ByVal ctl As Control, ByVal eventName As String, Optional ByVal e As EventArgs = Nothing)
        Dim onEvent As MethodInfo = ctl.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, New Type() {GetType(EventArgs)}, Nothing)
        onEvent.Invoke(ctl, New Object() {If(e, EventArgs.Empty)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs a user's action and closes each message box it shows, as the user would; returns their
    ''' texts.
    ''' </summary>
    Public Function Answering(ByVal action As Action) As List(Of String)
        Dim messages As New List(Of String)
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.GetType().Name.Contains("MessageBox") Then
                                            messages.Add(Field(Of String)(open, "msgbox_text"))
                                            open.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Dispose()
        End Try
        Return messages
    End Function

    ''' <summary>
    ''' Clicks the print of result, then the print of the DimPrint laid over it, and returns the
    ''' text of every page of the PDF written (the fonts fall back to the standard Helvetica, so the
    ''' content streams hold the strings as written); the PDF is deleted.
    ''' </summary>
    Public Function PrintAndRead(ByVal result As Control, ByVal client As String) As String
        ' The program runs from its own folder: PrintFunctions finds its header logo (REbmp)
        ' against the working directory.
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        Dim pdfsBefore As New HashSet(Of String)(Directory.GetFiles(Path.GetTempPath(), "*.pdf"))
        Raise(Field(Of PictureBox)(result, "picPrint"), "Click")
        Dim print As DimPrint = Field(Of DimPrint)(result, "print")
        print.txtClient.Text = client
        Answering(Sub() Raise(print.picPrint, "Click"))

        Dim pdf As String = Directory.GetFiles(Path.GetTempPath(), "*.pdf").Single(Function(p) Not pdfsBefore.Contains(p))
        Dim reader As New PdfReader(pdf)
        Dim text As New StringBuilder
        For page As Integer = 1 To reader.NumberOfPages
            text.Append(Encoding.ASCII.GetString(reader.GetPageContent(page)))
        Next
        reader.Close()
        File.Delete(pdf)
        ' GetTempFileName made the empty .tmp file whose name the PDF extends.
        File.Delete(pdf.Substring(0, pdf.Length - ".pdf".Length))
        Return text.ToString()
    End Function

    ''' <summary>
    ''' A private field or control of a form, e.g. Field(Of PictureBox)(form, "picGo").
    ''' </summary>
    Public Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim type As Type = owner.GetType()
        Do
            Dim f As FieldInfo = type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Static)
            If f IsNot Nothing Then Return CType(f.GetValue(owner), T)
            Dim p As PropertyInfo = type.GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
            If p IsNot Nothing Then Return CType(p.GetValue(owner, Nothing), T)
            type = type.BaseType
        Loop While type IsNot Nothing
        Throw New MissingMemberException(owner.GetType().Name, name)
    End Function

End Module
