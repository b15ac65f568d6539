' Shows a JPEG picture in an ink-capable picture control and lets the user draw over it, keeping
' the strokes in a companion ".picink" file. LoadPicture works out the picture and ink paths into
' the two fields, shows a copy of the image, fits the form to the image's proportions and loads
' any saved ink. SaveInk later writes or deletes the ink file at the stored path, and it runs
' whenever the form closes. The toolbar switches between pen colours, a highlighter and stroke
' deletion.
Option Compare Text
Option Strict On
Option Explicit On 

Imports System.IO
Imports Microsoft.Ink

Friend Class frmPic
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Path of the ink file. LoadPicture sets it and SaveInk reads it, so SaveInk has no path until
    ''' LoadPicture has run.
    ''' </summary>
    Dim InkFilename As String
    Dim PicFilename As String


    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Returns True only when an image was shown. An exception that reaches the outer handler
    ''' returns False. A picture that cannot be found or moved leaves the result at its default
    ''' False, but saved ink is still loaded.
    ''' </summary>
    Public Function LoadPicture(ByVal filename As String, ByVal idx As Integer) As Boolean
        Try
            Dim fx As String
            ' A name that is not an existing file is taken as a base name in the Pictures folder
            ' beside the executable. For example "cat" becomes "<exe dir>\Pictures\cat.jpg" with
            ' ink in "cat.picink".
            If Not File.Exists(filename) Then
                fx = System.Windows.Forms.Application.ExecutablePath
                fx = System.IO.Path.GetDirectoryName(fx)
                fx = fx & "\Pictures"

                If Directory.Exists(fx) Then
                    If Not Directory.Exists(fx) Then
                        Directory.CreateDirectory(fx)
                    End If
                Else
                    Directory.CreateDirectory(fx)
                End If

                InkFilename = fx & "\" & filename & ".picink"
                PicFilename = fx & "\" & filename & ".jpg"
            Else
                PicFilename = filename
                ' If the name has no ".jpg", InkFilename equals the picture path. SaveInk's
                ' ".picink" check stops it from deleting the picture in that case.
                InkFilename = Replace(filename, ".jpg", ".picink")
            End If

            If File.Exists(PicFilename) Then
                ' The image is copied into a new Bitmap inside Using so the file is not held open.
                ' The old image is disposed only after the replacement is in place.
                Dim oldImg As Image = InkPicture1.Image
                Using img As Image = Image.FromFile(PicFilename)
                    InkPicture1.Image = New Bitmap(img)
                End Using
                If oldImg IsNot Nothing Then oldImg.Dispose()

                ' Portrait images keep the form height and set its width. Others keep the width
                ' and set the height, with 65 pixels outside the image ratio. Example: a height of
                ' 665 and a 300x600 image give a width of 600*0.5 = 300. A width of 800 and an
                ' 800x400 image give a height of 400+65 = 465.
                If InkPicture1.Image.Width < InkPicture1.Image.Height Then
                    Me.Width = CInt((Me.Height - 65) * (CDbl(InkPicture1.Image.Width) / CDbl(InkPicture1.Image.Height)))
                Else
                    Me.Height = CInt(Me.Width * (CDbl(InkPicture1.Image.Height) / CDbl(InkPicture1.Image.Width)) + 65)
                End If

                LoadPicture = True
            Else
                ' Fallback when the picture is not in the Pictures folder: "<name>.jpg" is looked
                ' up relative to the current directory and moved into that folder. Any failure
                ' here, including a target that already exists, is caught and leaves the picture
                ' unloaded.
                Dim fn As String
                Dim fx2 As String
                fn = filename & ".jpg"
                Try
                    fx = System.Windows.Forms.Application.ExecutablePath
                    fx = System.IO.Path.GetDirectoryName(fx)
                    fx = fx & "\Pictures"

                    If Directory.Exists(fx) Then
                        If Not Directory.Exists(fx) Then
                            Directory.CreateDirectory(fx)
                        End If
                    Else
                        Directory.CreateDirectory(fx)
                    End If

                    Dim ss As String = fn
                    ' Dir returns only the file name, so the move target is built from that
                    ' whole name.
                    fn = Dir(ss)
                    Dim pt() As String = Strings.Split(fn, ".")
                    Dim ext As String = pt(1)
                    fn = pt(0)
                    fx2 = fx & "\" & Dir(ss)
                    File.Move(ss, fx2)

                    Dim oldImg As Image = InkPicture1.Image
                    Using img As Image = Image.FromFile(fx2)
                        InkPicture1.Image = New Bitmap(img)
                    End Using
                    If oldImg IsNot Nothing Then oldImg.Dispose()
                    If InkPicture1.Image.Width < InkPicture1.Image.Height Then
                        Me.Width = CInt((Me.Height - 65) * (CDbl(InkPicture1.Image.Width) / CDbl(InkPicture1.Image.Height)))
                    Else
                        Me.Height = CInt(Me.Width * (CDbl(InkPicture1.Image.Height) / CDbl(InkPicture1.Image.Width)) + 65)
                    End If
                    LoadPicture = True
                Catch ex As Exception
                End Try
            End If

            ' Only the first line is read. It is decoded from base64 to undo the extra encoding
            ' SaveInk adds, and Ink.Load then receives the serialized ink. Decode or load errors
            ' fall to the outer handler and return False.
            If File.Exists(InkFilename) Then
                Dim str As String = ""
                Dim sr As StreamReader = New StreamReader(InkFilename)
                Try
                    str = sr.ReadLine
                    sr.Close()
                Catch ex As Exception
                End Try

                Dim ibuf As Byte() = Convert.FromBase64String(str)
                Dim i As Ink = New Ink
                i.Load(ibuf)
                InkPicture1.Ink = i
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Persists the current strokes to InkFilename as one text line, overwriting any earlier file.
    ''' Any error is caught and ignored.
    ''' </summary>
    Public Sub SaveInk()
        Try
            ' With no strokes nothing is written and any old ink file is removed.
            If InkPicture1.Ink.Strokes.Count > 0 Then
                InkPicture1.Ink.Save(PersistenceFormat.Base64InkSerializedFormat)

                ' The Base64InkSerializedFormat bytes are base64-encoded again, and LoadPicture's
                ' FromBase64String reverses exactly this layer.
                Dim ibuf As Byte() = InkPicture1.Ink.Save(PersistenceFormat.Base64InkSerializedFormat)
                Dim str As String = Convert.ToBase64String(ibuf)

                Dim sw As StreamWriter = New StreamWriter(InkFilename)
                sw.WriteLine(str)
                sw.Close()
            ElseIf File.Exists(InkFilename) AndAlso InkFilename.EndsWith(".picink") Then
                File.Delete(InkFilename)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saving on every close means strokes persist without an explicit save action.
    ''' </summary>
    Private Sub frmPic_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            SaveInk()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears buttons 0 to 7 and pushes only the clicked one, so the toolbar acts as a single
    ''' choice. With fewer than eight buttons the index error is caught before the mode changes.
    ''' Tags are matched case-insensitively under Option Compare Text. An unknown tag leaves the
    ''' editing mode as it was.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Try
            ToolBar1.Buttons.Item(0).Pushed = False
            ToolBar1.Buttons.Item(1).Pushed = False
            ToolBar1.Buttons.Item(2).Pushed = False
            ToolBar1.Buttons.Item(3).Pushed = False
            ToolBar1.Buttons.Item(4).Pushed = False
            ToolBar1.Buttons.Item(5).Pushed = False
            ToolBar1.Buttons.Item(6).Pushed = False
            ToolBar1.Buttons.Item(7).Pushed = False

            e.Button.Pushed = True

            Dim tg As String = CStr(e.Button.Tag)
            If tg = "Eraser" Then
                ' Delete mode removes strokes rather than adding ink.
                InkPicture1.EditingMode = InkOverlayEditingMode.Delete
            ElseIf tg = "Red" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = System.Drawing.Color.Red
                ' Pens are 20 ink-space units wide and fully opaque.
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            ElseIf tg = "HiLighter" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Yellow
                ' The highlighter is 500 units wide with transparency 128 of 255, so the picture
                ' shows through it.
                InkPicture1.DefaultDrawingAttributes.Width = 500
                InkPicture1.DefaultDrawingAttributes.Height = 500
                InkPicture1.DefaultDrawingAttributes.Transparency = 128
            ElseIf tg = "Blue" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Blue
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            ElseIf tg = "Green" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Green
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            ElseIf tg = "Cyan" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Cyan
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            ElseIf tg = "Black" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Black
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            ElseIf tg = "Purple" Then
                InkPicture1.EditingMode = InkOverlayEditingMode.Ink
                InkPicture1.DefaultDrawingAttributes.Color = Color.Purple
                InkPicture1.DefaultDrawingAttributes.Width = 20
                InkPicture1.DefaultDrawingAttributes.Height = 20
                InkPicture1.DefaultDrawingAttributes.Transparency = 0
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
