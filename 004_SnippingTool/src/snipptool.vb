#Region "* * * Imports * * * "

Imports System.Drawing.Printing
Imports System.Threading
Imports System.Drawing.Drawing2D

#End Region

Public Class snipptool
#Region "* * * Konstanten / Variablen * * * "

    ''' <summary>
    ''' SetForegroundWindow API Deklaration zum Fenster in den Vordergrund bringen
    ''' </summary>
    ''' <param name="hwnd">Handle des Fensters</param>
    ''' <returns>Rückgabewert von SetForegroundWindow()</returns>
    ''' <remarks>WindowsAPI</remarks>
    Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    ''' <summary>
    ''' SetFocus API Deklaration zum Fenster aktivieren
    ''' </summary>
    ''' <param name="hwnd">Handle des Fensters</param>
    ''' <returns>Rückgabewert von SetFocus()</returns>
    ''' <remarks>WindowsAPI</remarks>
    Declare Function SetFocusWnd Lib "user32.dll" Alias "SetFocus" (ByVal hwnd As Long) As Long

    ''' <summary>
    ''' Speicherung, ob das Proramm schon geladen wurde (Event Load des Formulars)
    ''' verhindert init. vergrößern des Bildes
    ''' </summary>
    ''' <type>Boolean</type>
    ''' <remarks></remarks>
    Dim los As Boolean


    ''' <summary>
    ''' line, hand, txt and border are pen sub-modes, checked together with drpen; imda is set
    ''' once an image is loaded.
    ''' </summary>
    Public imda, txt, line, border, hand, stamp, rubber As Boolean
    Public linemode As Integer
    Public arrsize As Single
    Public stampimg As Bitmap
    Public originalimg As Bitmap
    Public stampsi As Integer
    Public wrtxt As String
    Dim drpen As Boolean

    ''' <summary>
    ''' Zoom is in percent; 100 shows image pixels 1:1.
    ''' </summary>
    Dim zoom As Integer

    'Backgrounds to undo and back to first picture
    Dim firstpic, laststep, beforestep As Bitmap

    'Temporary variables
    Dim firstpos, lastpos, linestart, lineend, lastrubber As Point
    Dim handpoints As List(Of Point)

    'Variables for flashing
    Dim iv As Integer
    ''' <summary>
    ''' This is True while waiting for the click that places the date.
    ''' </summary>
    Dim posdate As Boolean

    'Temporary image for changing things when mouse is moved
    Dim tempImg As Bitmap

    'Clipboard size
    Public clw, clh As Integer

    'pixelate
    Dim pixelate As Boolean
    ''' <summary>
    ''' This is the start corner, in image pixels, of pixelate, cut and border rectangles.
    ''' </summary>
    Dim pixelstart As Point

    'Cut
    Dim cut As Boolean

    'Zoom with keys
    Dim zoomdelta As Integer

    'Resizing
    Dim resizeing As Boolean

    ''' <summary>
    ''' Bildqualität für JPEG Speicherung
    ''' </summary>
    ''' <type>Integer</type>
    ''' <remarks></remarks>
    Dim qJPEG As Integer

    ''' <summary>
    ''' Korrekter Rahmen des Bildschirms
    ''' </summary>
    ''' <type>Drawing.Rectangle</type>
    ''' <remarks></remarks>
    Public scrn As Rectangle

    ''' <summary>
    ''' Variable ob es sich um einen Ausschnitt vom Bildschirm oder Fenster handelt
    ''' True: Fenster
    ''' False: Ausschnitt
    ''' </summary>
    ''' <type>Boolean</type>
    ''' <remarks></remarks>
    Public fenster As Boolean

    ''' <summary>
    ''' Druckvariable, wohin gedruckt werden soll
    ''' </summary>
    ''' <type>Integer</type>
    ''' <remarks></remarks>
    Public printsite, printrow As Integer

    ''' <summary>
    ''' Druckvariable, wie gedruckt werden soll
    ''' </summary>
    ''' <type>Boolean</type>
    ''' <remarks></remarks>
    Public printsmall As Boolean

#End Region

    Public Sub New()
        InitializeComponent()
        AddHandler pb_1.MouseDown, AddressOf pb_1_MouseDown
        ' No line is started yet; the arrow head starts at the size Farbewählen shows as 4.
        linestart = New Point(1000000, 1000000)
        arrsize = 2
        ' MouseUp reads handpoints.Count in every pen mode.
        handpoints = New List(Of Point)
        ' The wheel steps by 2 % until a key sets zoomdelta.
        zoomdelta = 2
        ' Until Stempel picks one, the stamp is the 2 x 2 placeholder that means no image.
        stampimg = New Bitmap(2, 2)
        originalimg = New Bitmap(2, 2)
    End Sub

#Region "* * * JPEG Bildqualität * * * "

    ''' <summary>
    ''' Setzt die Bildauflösung und den Text im Menü Item (Based: Speicherort der Settings.Referenz)
    ''' </summary>
    ''' <param name="q">Der Wert, der zugewiesen wird (in %)</param>
    ''' <remarks></remarks>
    Sub changeQJPEG(ByVal q As Integer)
        ' saveJpeg passes qJPEG to the encoder as a percentage.
        qJPEG = q
        tmi_JPEGquality.Text = "JPEG-Bildqualität: " & q & "%"
    End Sub

    ''' <summary>
    ''' Wenn auf Item geklickt wird, zeigt das GUI zur Qualitätsauswahl
    ''' </summary>
    ''' <param name="sender">Item</param>
    ''' <param name="e">Argument</param>
    ''' <remarks></remarks>
    Private Sub tmi_JPEGquality_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmi_JPEGquality.Click
        quality.Show()
    End Sub

#End Region

#Region "* * * Level 0: Meinung des SnipTools * * * "

    ''' <summary>
    ''' Schließt alle Fenster, welche mit dem Snipping Tool ausgelöst wurden
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub andereFensterSchliessen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseDown, pb_1.MouseDown, pnl_size.MouseDown, pnl_1.MouseDown, pnl_2.MouseDown, pnl_pic.MouseDown
        ' Any click on the main window closes these tool windows.
        Farbewählen.Close()
        Stempel.Close()
        unkenntlich.Close()
        radieren.Close()
    End Sub

    Private Sub snipptool_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screenFrame As Rectangle = New Rectangle(auswählen.upperleft.X, auswählen.upperleft.Y, auswählen.screensize.Width, auswählen.screensize.Height) ' Bildschirmrechteck holen

        ' onescreen limits the layout to scrn instead of the area from auswählen.
        If My.Settings.onescreen Then
            screenFrame = scrn
        End If
        Dim tsi As ToolStripMenuItem ' 16 Zeilen Code gemacht für x MenüItems. Code für alle Menüitems im Gui.
        Dim tsi2 As ToolStripMenuItem

        'Update: Setting all items/settings/inizialisation etc
        If pb_1.Image.Size.Height < screenFrame.Height - 230 Then
            ' An image shorter than the screen height minus 230 gets 180 px extra for the
            ' bars; a taller one caps the window 100 px below the screen height. A 500 px
            ' image on a 1080 px screen gives 680.
            Height = pb_1.Image.Size.Height + 180
        Else
            Height = screenFrame.Height - 100
        End If
        If pb_1.Image.Size.Width < screenFrame.Width - 130 Then
            Width = pb_1.Image.Size.Width + 80
        Else
            Width = screenFrame.Width - 100
        End If
        ' This centres the window inside screenFrame, and adding X and Y places it on a screen
        ' that does not start at 0.
        Location = New Point((screenFrame.Width / 2 - Width / 2) + screenFrame.X, (screenFrame.Height / 2 - Height / 2) + screenFrame.Y)
        HelpProvider1.HelpNamespace = helpfile
        SaveDialog.FilterIndex = My.Settings.fileformat
        chk_saveas.Visible = True
        btn_save.Width = 60
        btn_neu.Location = New Point(75, 0)
        btn_neu.Size = New Size(66, 56)

        chk_edit.Checked = False
        ' Setting Checked to the value it already has raises no CheckedChanged, so the handler
        ' is called directly to apply the panel state.
        chk_edit_CheckedChanged(chk_edit, New System.EventArgs())

        Dim minsize As Size = MinimumSize

        If My.Settings.viewmode = 2 Then
            ' Width - pnl_size.Width adds the window frame to the bar widths. View mode 2 fits
            ' both bars side by side; the others fit only the wider bar plus chk_edit.
            MinimumSize = New Size(pnl_1.Width + pnl_2.Width + 32 + Width - pnl_size.Width, minsize.Height)
            setview()
        Else
            MinimumSize = New Size(Math.Max(pnl_1.Width, pnl_2.Width) + chk_edit.Width + 32 + Width - pnl_size.Width, minsize.Height)
            setview(False)
        End If
        ' Windows widens the window to a larger MinimumSize; Mono keeps it, and the bars would be cut.
        If Width < MinimumSize.Width Then Width = MinimumSize.Width

        'Email Item Click Events
        ' Load reruns for each capture and re-show; the handlers are attached by the first one only.
        For Each tsi In cm_email.Items
            If Not los Then AddHandler tsi.Click, AddressOf cm_email_Item_Click
            tsi.Checked = False
        Next

        'Zoom Item Click Events
        For Each tsi2 In cm_zoom.Items
            If Not los Then AddHandler tsi2.Click, AddressOf cm_item_zoom_Click
        Next

        ' emailformat is an index into cm_email.Items. The order PNG, JPG, GIF, BMP, TIF must
        ' match cm_email_Item_Click and sendmail.
        DirectCast(cm_email.Items.Item(My.Settings.emailformat), ToolStripMenuItem).Checked = True
        changeQJPEG(My.Settings.JPEGquality)
        ' This is set last. The handlers that check los stay passive while the designer and
        ' this method set up controls.
        los = True
        ShowInTaskbar = True ' damit es im Task Manager sichtbar wird!
    End Sub

    ''' <summary>
    ''' Versteckt Panel im Edit-Mode, welches links oder rechts platziert wird
    ''' </summary>
    ''' <param name="onerow">Einzeilig</param>
    ''' <remarks></remarks>
    Sub setview(Optional ByVal onerow As Boolean = True)
        If onerow Then
            pnl_2.Location = New Point(pnl_size.Width - pnl_2.Width - 12, 12)
            pnl_2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            pnl_2.Visible = True
            pnl_1.Visible = True
            chk_edit.Visible = False
        Else
            pnl_2.Location = New Point(12, 12)
            pnl_2.Anchor = AnchorStyles.Top Or AnchorStyles.Left
            pnl_2.Visible = chk_edit.Checked
            pnl_1.Visible = Not chk_edit.Checked
            chk_edit.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Speichert das Bild
    ''' </summary>
    ''' <param name="mode">1: Speichern unter-Dialog, 2: Automatisch speichern</param>
    ''' <remarks></remarks>
    Sub save(ByVal mode As Integer)
        Try
            Select Case mode
                Case 1
                    Dim stddir As String = My.Settings.standarddir
                    If stddir <> "0" Then SaveDialog.InitialDirectory = stddir
                    Dim fname As String = SaveDialog.FileName
                    Dim pointpos As Integer = fname.LastIndexOf(".")
                    ' This needs a dot with at least one character after it; report.png gives
                    ' png.
                    If fname.Length > 3 And Not pointpos = -1 And fname.Length > pointpos + 1 Then
                        fname = fname.Substring(pointpos + 1)
                        ' This preselects the filter matching the extension of the last file
                        ' name. Indices are 1-based and follow the order in SaveDialog.Filter:
                        ' BMP, JPG, TIFF, PNG, GIF, then all image files.
                        Select Case fname
                            Case "bmp"
                                SaveDialog.FilterIndex = 1
                            Case "jpg", "jpeg", "jpe"
                                SaveDialog.FilterIndex = 2
                            Case "tif", "tiff"
                                SaveDialog.FilterIndex = 3
                            Case "png"
                                SaveDialog.FilterIndex = 4
                            Case "gif"
                                SaveDialog.FilterIndex = 5
                            Case Else
                                SaveDialog.FilterIndex = 6
                        End Select
                    End If

                    If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        fname = SaveDialog.FileName
                        Dim noext As Boolean = False
                        ' Any dot in the chosen path, including one in a folder name, counts
                        ' as an extension, and then nothing is appended.
                        If Not fname.Contains(".") Then noext = True
                        Select Case SaveDialog.FilterIndex
                            Case 1
                                If noext Then fname &= ".bmp"
                                pb_1.Image.Save(fname, Imaging.ImageFormat.Bmp)
                            Case 2
                                If noext Then fname &= ".jpg"
                                saveJpeg(fname)
                            Case 3
                                If noext Then fname &= ".tif"
                                pb_1.Image.Save(fname, Imaging.ImageFormat.Tiff)
                            Case 4
                                If noext Then fname &= ".png"
                                pb_1.Image.Save(fname, Imaging.ImageFormat.Png)
                            Case 5
                                If noext Then fname &= ".gif"
                                pb_1.Image.Save(fname, Imaging.ImageFormat.Gif)
                            Case 6
                                If noext Then fname &= ".bmp"
                                ' All image files: the format follows the extension of the name.
                                Select Case fname.Substring(fname.LastIndexOf(".") + 1).ToLower()
                                    Case "bmp"
                                        pb_1.Image.Save(fname, Imaging.ImageFormat.Bmp)
                                    Case "jpg", "jpeg", "jpe"
                                        saveJpeg(fname)
                                    Case "tif", "tiff"
                                        pb_1.Image.Save(fname, Imaging.ImageFormat.Tiff)
                                    Case "gif"
                                        pb_1.Image.Save(fname, Imaging.ImageFormat.Gif)
                                    Case Else
                                        pb_1.Image.Save(fname)
                                End Select
                        End Select
                        lbl_saveinfo.Text = "Bild unter " & fname & " gespeichert"
                        tm_hide.Start()
                    End If

                Case 2
                    Dim autofile As String = My.Settings.autofile
                    Dim ext As String = autofile.Substring(autofile.LastIndexOf(".") + 1)
                    Dim nr As Integer = 1
                    ' The first number whose file does not exist yet is used. With
                    ' ShotXXX.png, when Shot001.png exists, the file becomes Shot002.png. A name
                    ' without XXX takes no number, and its file is overwritten.
                    Do While IO.File.Exists(replacexs(autofile, nr)) And replacexs(autofile, nr) <> autofile
                        nr += 1
                    Loop
                    autofile = replacexs(autofile, nr)
                    ' The folder part, everything before the last backslash, is created if
                    ' missing.
                    If Not IO.Directory.Exists(autofile.Substring(0, autofile.LastIndexOf("\"))) Then
                        IO.Directory.CreateDirectory(autofile.Substring(0, autofile.LastIndexOf("\")))
                    End If
                    ' Image.Save hands the path to GDI+ as it is, so the backslashes become the
                    ' system's separator (no change on Windows).
                    autofile = autofile.Replace("\", IO.Path.DirectorySeparatorChar)
                    ' The format follows the extension after the last dot of autofile, not the
                    ' dialog filter.
                    Select Case ext
                        Case "bmp"
                            pb_1.Image.Save(autofile, Imaging.ImageFormat.Bmp)
                        Case "jpg", "jpeg"
                            saveJpeg(autofile)
                        Case "tif", "tiff"
                            pb_1.Image.Save(autofile, Imaging.ImageFormat.Tiff)
                        Case "png"
                            pb_1.Image.Save(autofile, Imaging.ImageFormat.Png)
                        Case "gif"
                            pb_1.Image.Save(autofile, Imaging.ImageFormat.Gif)
                    End Select
                    lbl_saveinfo.Text = "Bild unter " & autofile & " gespeichert"
                    tm_hide.Start()
            End Select
        Catch ex As Exception
            lbl_saveinfo.Text = "Fehler beim speichern des Bildes:" & vbNewLine & ex.Message
            tm_hide.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Sucht den Encoder zum angegebenen MIME-Typ
    ''' </summary>
    ''' <param name="mimeType">MIME-Typ</param>
    ''' <returns>Encoder oder Nothing</returns>
    ''' <remarks></remarks>
    Function getEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        Dim encoders() As Imaging.ImageCodecInfo = Imaging.ImageCodecInfo.GetImageEncoders()
        For j As Integer = 0 To encoders.Length - 1
            If encoders(j).MimeType = mimeType Then Return encoders(j)
        Next
        ' This returns Nothing when no installed encoder has this MIME type.
        Return Nothing
    End Function

    ''' <summary>
    ''' Speichert das Bild als JPEG mit der eingestellten Qualität
    ''' </summary>
    ''' <param name="str">Dateipfad</param>
    ''' <remarks></remarks>
    Sub saveJpeg(ByVal str As String)
        Dim encParams As New Imaging.EncoderParameters(1)
        ' The quality parameter is a Long in percent, 0 to 100.
        encParams.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(qJPEG))
        pb_1.Image.Save(str, getEncoderInfo("image/jpeg"), encParams)
    End Sub

    ''' <summary>
    ''' Ersetzt XXX bzw. xxx durch eine dreistellige Nummer
    ''' </summary>
    ''' <param name="mystr">Dateipfad</param>
    ''' <param name="nmbr">Nummer</param>
    ''' <returns>Dateipfad mit Nummer</returns>
    ''' <remarks></remarks>
    Function replacexs(ByVal mystr As String, ByVal nmbr As Integer) As String
        ' Format 000 pads to three digits: 7 gives 007, and 1234 stays 1234. Only an all-upper
        ' or all-lower XXX is replaced.
        Return mystr.Replace("XXX", Format(nmbr, "000")).Replace("xxx", Format(nmbr, "000"))
    End Function

    ''' <summary>
    ''' Lädt ein neues Bild in das Fenster
    ''' </summary>
    ''' <param name="b">Das Bild</param>
    ''' <param name="rect">Rechteckiger Ausschnitt</param>
    ''' <param name="notonlysize">Nicht nur die Größe wurde verändert</param>
    ''' <remarks></remarks>
    Sub newImage(ByVal b As Bitmap, Optional ByVal rect As Boolean = True, Optional ByVal notonlysize As Boolean = True)
        zoom = 100
        lbl_zoom.Text = "100%"
        Text = auswählen.Text
        ' Under Mono a new Bitmap has 0 dpi, which SetResolution refuses when the edits copy it;
        ' Windows gives it the screen's 96.
        If b.HorizontalResolution = 0 Then b.SetResolution(96, 96)
        pb_1.Image = b
        imda = True
        ' If the form is hidden, Show raises VisibleChanged, which reruns snipptool_Load. If
        ' it is already visible, the layout is redone directly.
        If Me.Visible Then
            snipptool_Load(Me, New EventArgs())
        Else
            Me.Show()
        End If
        Dim bw As Integer = b.Width
        Dim bh As Integer = b.Height
        Dim psx, psy As Single
        Dim dpos, zw, zh As Integer
        pb_1.Size = New Size(bw, bh)

        If notonlysize Then
            If Me.fenster Then
                btn_neu.Image = My.Resources.Desktop
            ElseIf rect Then
                ' An image exactly the size of auswählen.screensize is treated as a
                ' full-screen capture.
                If bw = auswählen.screensize.Width AndAlso bh = auswählen.screensize.Height Then
                    btn_neu.Image = My.Resources.Desktop
                Else
                    btn_neu.Image = My.Resources.text
                End If
            Else
                btn_neu.Image = My.Resources.Icon
            End If
            ' Each new capture starts with standardrubberq.
            My.Settings.rubberquality = My.Settings.standardrubberq
        End If

        ' Only a new capture is dated; a resize or cut keeps the date it has and its undo steps.
        If My.Settings.showdt And notonlysize Then
            dpos = My.Settings.datepos
            ' datepos 0 to 3 names a corner as in setdatetime. A value of 4 or more asks the
            ' user to click, and posdate routes that click to pb_1_MouseUp.
            If My.Settings.datepos < 4 Then
                setdatetime(dpos)
            Else
                lbl_saveinfo.Text = "In eine Ecke klicken um Datum zu positionieren (Rechtsklick zum abbrechen)"
                tm_hide.Start()
                posdate = True
            End If
        End If

        ' The image is centred in pnl_pic when it is smaller, otherwise pinned to 0. With a
        ' panel 578 wide and an image 300 wide: 289 - 150 = 139.
        If pnl_pic.Width < bw Then
            psx = 0
        Else
            psx = (pnl_pic.Width / 2 - bw / 2)
        End If

        If pnl_pic.Height < bh Then
            psy = 0
        Else
            psy = (pnl_pic.Height / 2 - bh / 2)
        End If

        pb_1.Location = New Point(psx, psy)

        ' This picks the largest whole percent just below a fit, and the smaller of the two
        ' axes wins. With a panel 578 wide and an image 1156 wide: 578/1156*100 - 0.5 = 49.5,
        ' floored to 49.
        If My.Settings.zoomsmall AndAlso (pnl_pic.VerticalScroll.Visible Or pnl_pic.HorizontalScroll.Visible) Then
            zw = Math.Floor(pnl_pic.Width / pb_1.Width * 100 - 0.5)
            zh = Math.Floor(pnl_pic.Height / pb_1.Height * 100 - 0.5)
            dozoom(Math.Min(zw, zh))
        End If

        SetClipboard(b)
        ' Only a new capture resets the history; after resize or cut, transform has already
        ' adjusted it.
        If notonlysize Then clearback()
        If My.Settings.autosave Then save(2)

        Try
            Me.BringToFront()
            SetForegroundWindow(Me.Handle)
            SetFocusWnd(CLng(Me.Handle))
        Catch
        End Try
        ' Toggling TopMost lifts the window above others once without keeping it on top.
        TopMost = True
        TopMost = False
    End Sub

    ''' <summary>
    ''' Schreibt Datum und Uhrzeit in eine Ecke des Bildes
    ''' </summary>
    ''' <param name="corn">Ecke (0: oben links, 1: oben rechts, 2: unten links, 3: unten rechts)</param>
    ''' <remarks></remarks>
    Sub setdatetime(ByVal corn As Integer)
        Dim x As Integer
        Dim bmp As Bitmap = pb_1.Image
        Dim dtbrush As SolidBrush
        Dim dtcol As Color
        Dim dtfont As Font
        Dim fontsize As Integer
        Dim gr As Graphics = Graphics.FromImage(bmp)
        fontsize = 14
        Dim dtsize As SizeF
        Dim dtstr As String = ""

        Select Case My.Settings.dateformat
            Case 0
                dtstr = Format(Now, "Long Date")
            Case 1
                dtstr = Format(Now, "Short Date")
            Case 2
                dtstr = Format(Now, "Long Date") & " - " & Format(Now, "Short Time")
            Case 3
                dtstr = Format(Now, "Short Date") & " - " & Format(Now, "Short Time")
            Case 4
                dtstr = Now.ToString("d. MMMM yyyy")
            Case 5
                dtstr = Now.ToString("d. MMM. yyyy")
        End Select

        'Schrift verkleinern, bis der Text in das Bild passt
        Do While gr.MeasureString(dtstr, New Font("Arial", fontsize, FontStyle.Bold, GraphicsUnit.Pixel)).Width + 6 > bmp.Width
            fontsize -= 1
            ' The loop stops at 6 px even when the text is still wider than the image.
            If fontsize <= 6 Then Exit Do
        Loop

        dtfont = New Font("Arial", fontsize, FontStyle.Bold, GraphicsUnit.Pixel)
        dtsize = gr.MeasureString(dtstr, dtfont)

        Select Case corn
            Case 0, 2
                x = 4
            Case 1, 3
                ' Right corners start at the image width minus the text width minus a 4 px
                ' margin.
                x = bmp.Width - dtsize.Width - 4
        End Select

        Dim y As Integer
        Select Case corn
            Case Is < 2
                y = 4
            Case Else
                y = bmp.Height - dtsize.Height - 4
        End Select

        dtcol = My.Settings.datecol1
        ' (100 - datetransp) * 1.7 maps datetransp 0 to alpha 170 and 100 to alpha 0, so at
        ' its strongest the box is still partly transparent.
        dtcol = Color.FromArgb((100 - My.Settings.datetransp) * 1.7F, dtcol.R, dtcol.G, dtcol.B)
        dtbrush = New SolidBrush(dtcol)
        ' The two fills overlap: the inner area is painted twice and comes out denser than the
        ' one-pixel rim, which softens the edge of the box.
        gr.FillRectangle(dtbrush, x - 2, y - 2, dtsize.Width + 4, dtsize.Height + 4)
        gr.FillRectangle(dtbrush, x - 1, y - 1, dtsize.Width + 2, dtsize.Height + 2)
        gr.DrawString(dtstr, dtfont, New SolidBrush(My.Settings.datecol2), x, y)
        ' The date becomes part of firstpic, so neither erasing nor Alles löschen removes it.
        ' The undo steps are cleared.
        clearback()
        pb_1.Refresh()
    End Sub

    ''' <summary>
    ''' Setzt die Hintergründe (Originalbild, Rückgängig-Schritte) zurück
    ''' </summary>
    ''' <remarks></remarks>
    Sub clearback()
        Try
            ' firstpic becomes a copy of the current image, and both undo steps become 1x1
            ' placeholders, which transform reads as empty.
            If Not IsNothing(firstpic) Then firstpic.Dispose()
            firstpic = New Bitmap(pb_1.Image)
            firstpic.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
            If Not IsNothing(beforestep) Then beforestep.Dispose()
            beforestep = New Bitmap(1, 1)
            If Not IsNothing(laststep) Then laststep.Dispose()
            laststep = New Bitmap(1, 1)
            If Not IsNothing(tempImg) Then
                tempImg.Dispose()
                tempImg = Nothing
            End If
            tempImg = New Bitmap(pb_1.Image)
            tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Speichert einen Bearbeitungsschritt oder macht den letzten rückgängig
    ''' </summary>
    ''' <param name="save">True: Schritt nach einer Bearbeitung merken, False: Rückgängig</param>
    ''' <remarks></remarks>
    Sub saverestore(ByVal save As Boolean)
        Dim res As Bitmap
        If save Then
            ' laststep is the image after the last edit, beforestep the one after the edit
            ' before it, that is, the image before the last edit.
            beforestep.Dispose()
            beforestep = laststep
            laststep = New Bitmap(pb_1.Image)
            laststep.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
        Else
            ' With no step left, undo goes back to firstpic. A 1x1 bitmap means no step.
            res = IIf(beforestep.Width = 1, firstpic, beforestep)
            Dim back As New Bitmap(res)
            back.SetResolution(res.HorizontalResolution, res.VerticalResolution)
            pb_1.Image = back
            laststep.Dispose()
            laststep = IIf(beforestep.Width = 1, New Bitmap(1, 1), beforestep)
            beforestep = New Bitmap(1, 1)
            pb_1.Refresh()
        End If
        ' The previews of the next edit repaint the image as it is now.
        If Not IsNothing(tempImg) Then tempImg.Dispose()
        tempImg = New Bitmap(pb_1.Image)
        tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
    End Sub

    ''' <summary>
    ''' Sendet Image als Email
    ''' </summary>
    ''' <param name="filformat">Index des Bildformats</param>
    ''' <remarks></remarks>
    Sub sendmail(ByVal filformat As Integer)
        Dim imtyp As Imaging.ImageFormat = Imaging.ImageFormat.Png
        Dim imend As String = "png"
        ' The index follows the order of cm_email: 1 JPG, 2 GIF, 3 BMP, 4 TIF, and 0 or any
        ' other value PNG.
        Select Case filformat
            Case 1
                imtyp = Imaging.ImageFormat.Jpeg
                imend = "jpg"
            Case 2
                imtyp = Imaging.ImageFormat.Gif
                imend = "gif"
            Case 3
                imtyp = Imaging.ImageFormat.Bmp
                imend = "bmp"
            Case 4
                imtyp = Imaging.ImageFormat.Tiff
                imend = "tif"
        End Select

        ' The attachment name is fixed, so each mail overwrites the file of the previous one.
        Dim path As String = prodata & "\SnipToolPlusImg." & imend
        Try
            pb_1.Image.Save(path, imtyp)
        Catch
            path = prodata2 & "\SnipToolPlusImg." & imend
            pb_1.Image.Save(path, imtyp)
        End Try
        Try
            Dim Mapi As New SendFileTo.MAPI
            Mapi.AddAttachment(path)
            Dim err As Integer = Mapi.SendMailPopup("Snipping Tool Plus Bild", vbNewLine & "______________________________" & vbNewLine & "Snipping Tool Plus v" & My.Application.Info.Version.ToString() & vbNewLine & "Bildausschnitte erstellen, bearbeiten speichern oder verschicken." & vbNewLine & "www.autor-homepage.example/index.php?p=vb")
            ' SendMailPopup results of 1 or more are reported as errors with their number; 0
            ' counts as success.
            If err >= 1 Then _
                lbl_saveinfo.Text = "Konnte E-Mail nicht öffnen! (Fehler Nr. " & err & ")" _
            Else _
                lbl_saveinfo.Text = "E-Mail erfolgreich verschickt!"
            tm_hide.Start()
        Catch ex As Exception
            lbl_saveinfo.Text = "Konnte E-Mail nicht öffnen! (" & ex.Message & ")"
            tm_hide.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Programm verkleinern/minimieren
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub snipptool_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If los And imda Then ' nur reagieren, wenn das Programm auch geladen ist (siehe Form1_Load())
            pnl_pic.AutoScroll = False
            Dim psx, psy As Single

            If pnl_pic.Width < pb_1.Width Then
                psx = 0
            Else
                psx = (pnl_pic.Width / 2 - pb_1.Width / 2)
            End If

            If pnl_pic.Height < pb_1.Height Then
                psy = 0
            Else
                psy = (pnl_pic.Height / 2 - pb_1.Height / 2)
            End If

            pb_1.Location = New Point(psx, psy) ' Bild zentrieren, indem der PictureBox verschoben wird.
            pnl_pic.AutoScroll = True
        End If

        ' View mode 1 switches to one row whenever both bars plus 32 px fit in pnl_size.
        If My.Settings.viewmode = 1 Then
            setview(pnl_size.Width >= pnl_1.Width + pnl_2.Width + 32)
        End If
    End Sub

#End Region

#Region "* * * Level 1: Dialoge * * * "

    Private Sub btn_neu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_neu.Click
        If My.Settings.showmglass Or My.Settings.strgglass Then
            If My.Settings.showrect Then
                Me.Location = New Point(5000, 5000)
            End If
        End If
        auswählen.Show()
        Close()
    End Sub

#End Region

#Region "* * * Bild: Neu Laden * * * "

    ''' <summary>
    ''' Beginnt jede Bearbeitung: merkt sich den Startpunkt in Bildpixeln für MouseMove und MouseUp
    ''' </summary>
    Private Sub pb_1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Nothing starts outside edit mode or while a date corner is awaited.
        If Not pnl_2.Visible Or posdate Then Exit Sub
        ' The click is turned into image pixels as in MouseMove and MouseUp.
        Dim hit As Point = New Point(e.X / (zoom / 100), e.Y / (zoom / 100))
        firstpos = hit

        Dim clean As Boolean = True
        Select Case True
            Case rubber
                lastrubber = hit
                clean = False
            Case pixelate, cut, (drpen And border)
                pixelstart = hit
            Case drpen And line
                ' After a short click the start point stays, so the next click ends the line;
                ' the preview drawn since then must stay out of tempImg.
                If linestart = New Point(1000000, 1000000) Then
                    linestart = hit
                Else
                    clean = False
                End If
                lineend = New Point(1000000, 1000000)
            Case drpen And hand
                lastpos = hit
                handpoints = New List(Of Point)
                handpoints.Add(hit)
            Case Else
                ' The previews of stamp and text already lie on the image; tempImg stays clean.
                clean = False
        End Select
        If clean Then
            ' The previews repaint this clean copy before each move.
            tempImg = New Bitmap(pb_1.Image)
            tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
        End If
    End Sub

    Private Sub pb_1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pb_1.MouseUp
        Dim donotunwork As Boolean = True
        Dim hit As Point = e.Location

        ' Mouse positions are in PictureBox pixels, which SizeMode Zoom stretches by the zoom
        ' percent. Dividing by zoom/100 gives image pixels: at 200 %, a click at (100, 50)
        ' hits pixel (50, 25).
        hit = New Point(hit.X / (zoom / 100), hit.Y / (zoom / 100))

        Select Case posdate
            Case True
                posdate = False
                ' A right click cancels placement and no date is drawn.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    lbl_saveinfo.Visible = False
                    Exit Sub
                Else
                    Dim oben, links As Boolean
                    oben = False
                    links = False
                    Dim sgr As Size = pb_1.Image.Size
                    If hit.X < sgr.Width / 2 Then links = True
                    If hit.Y < sgr.Height / 2 Then oben = True
                    ' The left half gives 0 and the right half 1; the bottom half adds 2. This
                    ' matches the corner numbers of setdatetime.
                    setdatetime(IIf(links, 0, 1) + IIf(oben, 0, 2))
                End If

            Case False

                ' Editing only works while pnl_2, the edit tool bar, is shown.
                Select Case pnl_2.Visible
                    Case False
                        Exit Sub
                End Select

                Select Case True
                    Case rubber
                        ' tempImg holds the erased picture without the red outline. Drawing it
                        ' back removes the outline, and it is copied to the clipboard before
                        ' it is disposed.
                        Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
                        If Not IsNothing(tempImg) Then
                            SetClipboard(tempImg)
                            edgr.DrawImage(tempImg, 0, 0)
                            tempImg.Dispose()
                            tempImg = Nothing
                        End If
                        ' False skips the refresh and clipboard copy at the end.
                        donotunwork = False

                        saverestore(True)

                    Case stamp
                        If Not Stempel.btn_userdef.Focused Then
                            Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
                            ' The clean tempImg is repainted over the half-transparent preview
                            ' before the stamp is drawn centred on the click.
                            If Not IsNothing(tempImg) Then edgr.DrawImage(tempImg, 0, 0)
                            edgr.DrawImage(stampimg, New Rectangle(hit.X - stampimg.Width / 2, hit.Y - stampimg.Height / 2, stampimg.Width, stampimg.Height))
                            saverestore(True)
                            SetClipboard(pb_1.Image)
                            donotunwork = False

                            pb_1_MouseMove(sender, e)
                        End If

                    Case pixelate, cut
                        ' This starts from tempImg, the image without the dashed drag
                        ' rectangle.
                        pb_1.Image = New Bitmap(tempImg)
                        Dim pbimg As Bitmap = pb_1.Image
                        pbimg.SetResolution(tempImg.HorizontalResolution, tempImg.VerticalResolution)
                        Dim curX As Integer = hit.X
                        ' The end point is clamped into the image, so a drag ending outside
                        ' still selects up to the edge.
                        If curX < 0 Then curX = 0
                        If curX > pb_1.Image.Width - 1 Then _
                             curX = pb_1.Image.Width - 1
                        Dim curY As Integer = hit.Y
                        If curY < 0 Then curY = 0
                        If curY > pb_1.Image.Height - 1 Then _
                             curY = pb_1.Image.Height - 1
                        If pixelate Then
                            ' The rectangle is normalised: a start at (50, 40) and an end at
                            ' (10, 70) give x 10, y 40, width 40, height 30.
                            PixelateArea(Math.Min(pixelstart.X, curX), Math.Min(pixelstart.Y, curY), Math.Abs(curX - pixelstart.X), Math.Abs(curY - pixelstart.Y))
                            saverestore(True)
                        Else
                            makecut(Math.Min(pixelstart.X, curX), Math.Min(pixelstart.Y, curY), Math.Abs(curX - pixelstart.X), Math.Abs(curY - pixelstart.Y))
                        End If

                    Case drpen
                        ' Wenn die linie angehangen wurde: Die linie erst zeichnen und dann speichern!
                        If line Then

                            ' Linie erst fertig ziehen. Dann speichern!
                            If Not linestart = New Point(1000000, 1000000) Then
                                Dim rex As Integer = linestart.X - hit.X
                                Dim rey As Integer = linestart.Y - hit.Y
                                ' The squared distance must exceed 22, about 4.7 px; a shorter
                                ' drag does not end the line.
                                If (rex * rex + rey * rey > 22) Then
                                    lineend = hit
                                    lineonimage(False, 0, 0)
                                    saverestore(True)

                                    SetClipboard(pb_1.Image)
                                    ' Return skips the final refresh and copy, which were
                                    ' already done here.
                                    Return
                                End If
                            End If

                        ElseIf hand And firstpos = hit Then
                            Dim tmpdrwCol As Color = My.Settings.pencol
                            ' transp is a percentage: 0 gives alpha 255 and 100 gives 0.
                            Dim drwCol As Color = Color.FromArgb(255.0F - My.Settings.transp * 2.55F, tmpdrwCol.R, tmpdrwCol.G, tmpdrwCol.B)

                            Dim edtmpimg As Bitmap = pb_1.Image
                            Dim edgr As Graphics = Graphics.FromImage(edtmpimg)
                            Dim edpw As Integer = My.Settings.penthi
                            edgr.FillEllipse(New SolidBrush(drwCol), CSng(hit.X - edpw / 2), CSng(hit.Y - edpw / 2), edpw, edpw)
                            saverestore(True)

                            'Handzeichnen nur möglich, wenn es nicht lets oder 1 Punkt lang ist
                        ElseIf hand And handpoints.Count > 1 Then
                            drawhand(e.Button = Windows.Forms.MouseButtons.Right, True)
                        ElseIf txt Then
                            Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
                            If Not IsNothing(tempImg) Then
                                edgr.DrawImage(tempImg, 0, 0)
                            End If
                            Dim edfont As Font = My.Settings.txtfont
                            Dim txtsize As SizeF = edgr.MeasureString(wrtxt, edfont)
                            Dim edCol As Color = My.Settings.txtcol
                            ' The text is centred on the click point, like its preview.
                            edgr.DrawString(wrtxt, edfont, New SolidBrush(edCol), hit.X - txtsize.Width / 2, hit.Y - txtsize.Height / 2)
                            saverestore(True)

                        ElseIf border Then
                            Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
                            If Not IsNothing(tempImg) Then
                                edgr.DrawImage(tempImg, 0, 0)
                            End If

                            Dim tmpdrwCol As Color = My.Settings.pencol
                            Dim drwCol As Color = Color.FromArgb(255.0F - My.Settings.transp * 2.55F, tmpdrwCol.R, tmpdrwCol.G, tmpdrwCol.B)
                            edgr.DrawRectangle(New Pen(drwCol, My.Settings.penthi), Math.Min(pixelstart.X, hit.X), Math.Min(pixelstart.Y, hit.Y), Math.Abs(hit.X - pixelstart.X), Math.Abs(hit.Y - pixelstart.Y))
                            saverestore(True)

                        End If
                End Select
        End Select

        ' The rubber and stamp branches already copied to the clipboard and set donotunwork to
        ' False.
        If donotunwork Then
            pb_1.Refresh()
            SetClipboard(pb_1.Image)
        End If

    End Sub

    Private Sub pb_1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pb_1.MouseMove
        ' There is no drawing feedback outside edit mode or while a date corner is awaited.
        If Not pnl_2.Visible Or posdate Then Exit Sub
        Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
        Dim coord As Point = e.Location
        coord = New Point(coord.X / (zoom / 100), coord.Y / (zoom / 100))

        ' Snippen oder Stempeln
        If stamp Or (txt And drpen) Then
            edgr.SmoothingMode = SmoothingMode.HighQuality
            ' Each move repaints the clean tempImg and then draws a fresh preview, so previews
            ' never pile up.
            If IsNothing(tempImg) Then tempImg = New Bitmap(pb_1.Image)
            tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
            edgr.DrawImage(tempImg, 0, 0)
            'Bildstempel
            If stamp Then
                ' The stamp preview is drawn at 50 % alpha, centred on the pointer.
                Using alphaimg As Bitmap = SetImageAlpha(stampimg, 50)
                    edgr.DrawImage(alphaimg, New Rectangle(coord.X - stampimg.Width / 2, coord.Y - stampimg.Height / 2, stampimg.Width, stampimg.Height))
                End Using
            ElseIf txt Then
                'Schreibt Text auf das bild
                Dim edCol As Color = My.Settings.txtcol
                edCol = Color.FromArgb(128, edCol.R, edCol.G, edCol.B)
                Dim edfont As Font = My.Settings.txtfont
                Dim txtsize As SizeF = edgr.MeasureString(wrtxt, edfont)
                Using edbrush As New SolidBrush(edCol)
                    edgr.DrawString(wrtxt, edfont, edbrush, coord.X - txtsize.Width / 2, coord.Y - txtsize.Height / 2)
                End Using
            End If

            pb_1.Refresh()
            ' Previews do not depend on mouse buttons; stamp and text take effect only in
            ' MouseUp.
            edgr.Dispose()
            Exit Sub
        ElseIf (drpen And line) Then

            ' The line preview follows the pointer only after a start point is set and before
            ' an end point is.
            If Not linestart = New Point(1000000, 1000000) And lineend = New Point(1000000, 1000000) Then lineonimage(True, coord.X, coord.Y)
        ElseIf rubber And e.Button = Windows.Forms.MouseButtons.None Then
            'Den radierradius anzeigen
            If IsNothing(tempImg) Then tempImg = New Bitmap(pb_1.Image)
            tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
            edgr.DrawImage(tempImg, 0, 0)

            ' The hover outline sits one pixel outside the erased square. With rubberthi 9,
            ' erasing covers 11 px (rb 5), while the outline reaches 6 px from the centre.
            Dim rb As Integer = Math.Ceiling(My.Settings.rubberthi / 2) + 1

            Using rbpen As New Pen(Color.FromArgb(128, 255, 50, 50))
                edgr.DrawRectangle(rbpen, New Rectangle(coord.X - rb, coord.Y - rb, 2 * rb, 2 * rb))
            End Using

            pb_1.Refresh()

        End If

        ' wenn die Maustaste nicht angehangen ist: Kein Zeichnen
        If e.Button = Windows.Forms.MouseButtons.None Then edgr.Dispose() : Exit Sub

        Select Case True
            Case rubber
                'Tolles Radierding! :-)))
                If Not IsNothing(tempImg) Then edgr.DrawImage(tempImg, 0, 0)
                ' This is half the rubber thickness rounded up; the copied square is 2 * rb +
                ' 1 pixels wide.
                Dim rb As Integer = Math.Ceiling(My.Settings.rubberthi / 2)
                Dim punkte As New List(Of Point)
                Dim dx As Integer = coord.X - lastrubber.X
                Dim dy As Integer = coord.Y - lastrubber.Y
                ' Points are set along the move from lastrubber, one every rubberquality
                ' pixels, with at least one point. With dx 30, dy 10 and quality 3 there are
                ' 10 points, 3 px apart in x and 1 px in y. A higher quality value means fewer
                ' copies.
                Dim punktabstandX As Integer = Math.Max(Math.Abs(dx), Math.Abs(dy)) / My.Settings.rubberquality
                If punktabstandX <= 0 Then punktabstandX = 1
                For Y As Integer = 1 To punktabstandX
                    punkte.Add(New Point(lastrubber.X + dx / punktabstandX * Y, lastrubber.Y + dy / punktabstandX * Y))
                Next
                For Each pot As PointF In punkte
                    ' Erasing copies the same square from firstpic, the state after the last
                    ' capture or clearback, so firstpic must keep the size and pixel layout of
                    ' the edited image. transform scales or crops it together with the image.
                    edgr.DrawImage(firstpic, pot.X - rb, pot.Y - rb, New Rectangle(pot.X - rb, pot.Y - rb, 2 * rb + 1, 2 * rb + 1), GraphicsUnit.Pixel)
                Next
                lastrubber = coord
                ' tempImg is refreshed after erasing and before the outline is drawn, so it
                ' never holds the red square. MouseUp and MouseLeave paint it back to remove
                ' the outline.
                If Not IsNothing(tempImg) Then tempImg.Dispose()
                tempImg = New Bitmap(pb_1.Image)
                tempImg.SetResolution(pb_1.Image.HorizontalResolution, pb_1.Image.VerticalResolution)
                rb += 1
                Using rbpen As New Pen(Color.FromArgb(128, 255, 50, 50))
                    edgr.DrawRectangle(rbpen, New Rectangle(coord.X - rb, coord.Y - rb, 2 * rb, 2 * rb))
                End Using
                pb_1.Refresh()

            Case pixelate, cut, (drpen And border)
                ' This repaints the clean image, removing the drag rectangle of the previous
                ' move.
                edgr.DrawImage(tempImg, 0, 0)
                Dim pen As Pen
                If border Then
                    Dim tmpdrwCol As Color = My.Settings.pencol
                    ' The border preview uses (100 - transp) * 1.275, half the alpha of the
                    ' final rectangle drawn in MouseUp with 255 - transp * 2.55. At transp 0
                    ' the preview has about 128 and the result 255.
                    Dim drwCol As Color = Color.FromArgb((100 - My.Settings.transp) * 1.275F, tmpdrwCol.R, tmpdrwCol.G, tmpdrwCol.B)
                    pen = New Pen(drwCol, My.Settings.penthi)
                Else
                    pen = New Pen(If(pixelate, Color.YellowGreen, Color.DarkRed))
                    pen.DashStyle = DashStyle.Dash
                End If
                edgr.DrawRectangle(pen, Math.Min(pixelstart.X, coord.X), Math.Min(pixelstart.Y, coord.Y), Math.Abs(coord.X - pixelstart.X), Math.Abs(coord.Y - pixelstart.Y))
                pen.Dispose()
                pb_1.Refresh()

            Case drpen
                edgr.SmoothingMode = SmoothingMode.HighQuality    'Glätten

                '----------------- ZEICHNEN ------------------------ 


                '' Punkt zeichnen: Handzeichnen -- wenn Ausgangspunkt nicht gleich Zielpunkt ist

                If (hand And Not lastpos = New Point(1000000, 1000000)) Then

                    Dim tmpdrwCol As Color = My.Settings.pencol
                    Dim drwCol As Color = Color.FromArgb(255.0F - My.Settings.transp * 2.55F, tmpdrwCol.R, tmpdrwCol.G, tmpdrwCol.B)

                    Dim abstx, absty As Single ' Absolute Abstandberechnung

                    abstx = Math.Abs(coord.X - lastpos.X)
                    absty = Math.Abs(coord.Y - lastpos.Y)

                    ' Der Punktabstand kann sich erhöhen, je größer das geladene Bild ist

                    Dim pktab As Integer
                    ' Freehand points need 2 px of distance on one axis when either side of
                    ' the image is under 201 px, otherwise 5 px; closer moves add no point.
                    pktab = IIf(pb_1.Image.Width < 201 Or pb_1.Image.Height < 201, 2, 5)
                    If abstx > pktab Or absty > pktab Then
                        handpoints.Add(coord)
                        lastpos = coord
                        ' The right button is passed to drawhand only when prevmode is 2.
                        drawhand(IIf(My.Settings.prevmode = 2, e.Button = Windows.Forms.MouseButtons.Right, False), False)
                    End If


                End If

        End Select
        edgr.Dispose()
    End Sub

    ''' <summary>
    ''' Der Zeichenstift aus den Einstellungen: Farbe pencol mit Transparenz transp, Breite penthi
    ''' </summary>
    Function drawpen() As Pen
        Dim tmpdrwCol As Color = My.Settings.pencol
        Dim drwCol As Color = Color.FromArgb(255.0F - My.Settings.transp * 2.55F, tmpdrwCol.R, tmpdrwCol.G, tmpdrwCol.B)
        Dim pen As New Pen(drwCol, My.Settings.penthi)
        pen.StartCap = LineCap.Round
        pen.EndCap = LineCap.Round
        pen.LineJoin = LineJoin.Round
        Return pen
    End Function

    ''' <summary>
    ''' Zeichnet eine Linie bzw. einen Pfeil von linestart aus
    ''' </summary>
    ''' <param name="preview">True: Vorschau bis (x, y), False: endgültig bis lineend</param>
    ''' <remarks></remarks>
    Sub lineonimage(ByVal preview As Boolean, ByVal x As Integer, ByVal y As Integer)
        Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
        ' The clean tempImg is painted first, so only the newest line shows.
        If Not IsNothing(tempImg) Then edgr.DrawImage(tempImg, 0, 0)
        edgr.SmoothingMode = SmoothingMode.HighQuality
        Dim pen As Pen = drawpen()
        ' linemode 0 ends in a filled arrow head, 1 in an open one, 2 in none. arrsize is the
        ' head's width and length in pen widths.
        If linemode < 2 Then pen.CustomEndCap = New AdjustableArrowCap(arrsize, arrsize, linemode = 0)
        edgr.DrawLine(pen, linestart, If(preview, New Point(x, y), lineend))
        pen.Dispose()
        edgr.Dispose()
        pb_1.Refresh()
        If Not preview Then linestart = New Point(1000000, 1000000)
    End Sub

    ''' <summary>
    ''' Zeichnet die Freihandlinie durch handpoints
    ''' </summary>
    ''' <param name="rightButton">Rechte Maustaste: geschlossene Kurve</param>
    ''' <param name="final">True: endgültig ins Bild, False: Vorschau</param>
    ''' <remarks></remarks>
    Sub drawhand(ByVal rightButton As Boolean, ByVal final As Boolean)
        Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
        If Not IsNothing(tempImg) Then edgr.DrawImage(tempImg, 0, 0)
        edgr.SmoothingMode = SmoothingMode.HighQuality
        Dim pts() As Point = handpoints.ToArray()
        ' malglatt 0 to 100 is the tension of the curve: 0 draws straight pieces.
        Dim glatt As Single = My.Settings.malglatt / 100
        ' The preview follows prevmode (0 straight pieces, 1 smoothed); the final stroke is
        ' always smoothed. A closed curve needs three points.
        Dim pen As Pen = drawpen()
        If rightButton And pts.Length > 2 Then
            edgr.DrawClosedCurve(pen, pts, glatt, FillMode.Alternate)
        ElseIf final Or My.Settings.prevmode > 0 Then
            edgr.DrawCurve(pen, pts, glatt)
        Else
            edgr.DrawLines(pen, pts)
        End If
        pen.Dispose()
        edgr.Dispose()
        pb_1.Refresh()
        If final Then
            lastpos = New Point(1000000, 1000000)
            saverestore(True)
        End If
    End Sub

    ''' <summary>
    ''' Macht ein Bild sichtbar bzw. Unsichtbar, je nach Inensität des Alphawerts. Aus Sicherheitsgründen wird das Bild in ein 32bit image-Bild umgewandelt.
    ''' </summary>
    ''' <param name="img">Bitmap Image</param>
    ''' <param name="Alpha">Alphasstärke</param>
    ''' <returns>Das virtuelle Bitmap</returns>
    ''' <remarks></remarks>
    Function SetImageAlpha(ByVal img As Bitmap, ByVal Alpha As Single) As Bitmap
        ' Alpha is a percentage, and the matrix scales only the alpha channel, so 50 halves
        ' each pixel's opacity. The result is a new 32 bpp ARGB bitmap owned by the caller.
        Dim ImgAttributes As New Imaging.ImageAttributes
        ' Declare a color matrix for the ImageAttributes
        Dim clrMatrix As Imaging.ColorMatrix
        ' Building the matrix to make the graphics semi-transparent
        clrMatrix = New Imaging.ColorMatrix(New Single()() {
        New Single() {1, 0, 0, 0, 0},
        New Single() {0, 1, 0, 0, 0},
        New Single() {0, 0, 1, 0, 0},
        New Single() {0, 0, 0, Alpha / 100, 0},
        New Single() {0, 0, 0, 0, 1}})

        ImgAttributes.SetColorMatrix(clrMatrix)
        ' Declare a new Bitmap
        Dim bmp As New Bitmap(img.Width, img.Height, Imaging.PixelFormat.Format32bppArgb)
        ' A new Bitmap under Mono has 0 dpi, which SetResolution refuses.
        If img.HorizontalResolution > 0 Then bmp.SetResolution(img.HorizontalResolution, img.VerticalResolution)

        ' Set the bitmap as a Graphics-location
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' Draw the original image to it
        g.DrawImage(img, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, ImgAttributes)
        ' Dispose of the graphics as we don't need it anymore

        g.Dispose()
        ImgAttributes.Dispose()
        ' Return a semi-transparent image
        Return bmp
    End Function


    Private Sub pb_1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_1.MouseLeave
        Dim edgr As Graphics
        Select Case True
            ' This removes hover previews when the pointer leaves by repainting the clean
            ' tempImg.
            Case stamp, rubber, (drpen And (txt Or line))
                If Not IsNothing(tempImg) Then
                    edgr = Graphics.FromImage(pb_1.Image)
                    edgr.DrawImage(tempImg, 0, 0)
                    pb_1.Refresh()
                End If
        End Select
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click
        ' With notask, the save button saves straight to the numbered auto file.
        save(IIf(My.Settings.notask, 2, 1))
    End Sub

#End Region


#Region "* * * E-Mail senden * * * "

    Private Sub lbl_hp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_hp.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.autor-homepage.example")
        Catch ex As Exception
            MsgBox("Fehler:" & vbNewLine & ex.Message & vbNewLine & vbNewLine & ex.ToString)
        End Try
    End Sub

    Private Sub btn_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_about.Click
        About.Show()
    End Sub

#End Region

#Region "* * * Drucken * * * "
    Private Sub print_document_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles print_document.PrintPage
        Dim pagebmp As System.Drawing.Graphics = e.Graphics

        Dim pw, ph As Single

        Dim bmp As Bitmap = pb_1.Image
        Dim actx, acty As Integer
        ' printsite and printrow are the 1-based page column and row; actx and acty are the
        ' 0-based tile indexes.
        actx = printsite - 1
        acty = printrow - 1
        pw = e.MarginBounds.Width
        ph = e.MarginBounds.Height
        If (printsmall) And (bmp.Width > pw Or bmp.Height > ph) Then
            pagebmp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            Dim faktorw, faktorh As Single
            faktorw = pw / bmp.Width
            faktorh = ph / bmp.Height
            Dim inw, inh As Single
            inw = faktorh * bmp.Width
            inh = faktorw * bmp.Height
            ' If scaling to the page height keeps the width inside the margins, height
            ' decides; otherwise width does. With margins 700 x 1000 and an image 1400 x 1000,
            ' height scale 1 gives 1400 wide, which is too wide, so width scale 0.5 gives 700
            ' x 500.
            If inw <= pw Then
                inh = faktorh * bmp.Height
            Else
                inw = faktorw * bmp.Width
            End If

            pagebmp.DrawImage(bmp, New Rectangle(e.MarginBounds.X, e.MarginBounds.Y, CInt(inw), CInt(inh)))
        Else
            Dim mw, mh As Single
            mw = pw
            mh = ph
            ' At the right edge, the last column even when it ends exactly there, the tile is
            ' narrowed and printrow advances. printsite is set to 0 and incremented below, so
            ' the next page starts at column 1 of the new row.
            If actx * pw + pw >= bmp.Width Then
                mw = bmp.Width - actx * pw
                printrow = printrow + 1
                printsite = 0
            End If

            If acty * ph + ph > bmp.Height Then
                mh = bmp.Height - acty * ph
            End If
            pagebmp.DrawImage(bmp, e.MarginBounds.X, e.MarginBounds.Y, New RectangleF(actx * pw, acty * ph, mw, mh), GraphicsUnit.Pixel)
            printsite = printsite + 1
            ' An image 1500 x 1200 with margins 700 x 1000 prints three columns in two rows,
            ' six pages in all. The last column is 100 wide and the last row 200 high.
            If ((actx + 1) * pw < bmp.Width Or (acty + 1) * ph < bmp.Height) Then
                e.HasMorePages = True
            End If
        End If
    End Sub

    Private Sub print_document_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles print_document.BeginPrint
        ' The preview and its print button run PrintPage too, so every run starts at the first tile.
        printsite = 1
        printrow = 1
    End Sub

#End Region

    Private Sub snipptool_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This resets the fade-out so the next message starts again from its first tick.
        tm_hide.Enabled = False : tm_hide.Interval = 5 : iv = 0
        lbl_saveinfo.Visible = False
        ' The image is disposed before the form closes or hides, so newImage must set a new
        ' one before the form is shown again.
        pb_1.Image.Dispose()

        ' Any close not started by the user ends the form and hides auswählen.auswählenni.
        If Not e.CloseReason = Windows.Forms.CloseReason.UserClosing Then
            auswählen.auswählenni.Visible = False
            Return
        End If

        If auswählen.schließen Then
            auswählen.auswählenni.Visible = False
            Return
        End If
        ' A user close only hides the form and cancels the close, so it stays loaded for the
        ' next capture. A hidden form has no taskbar entry; changing ShowInTaskbar here would make
        ' the window anew (under Mono shown again, with its image already disposed).
        About.Close()
        Farbewählen.Close()
        Me.Hide()
        e.Cancel = True
    End Sub

    Private Sub snipptool_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' The Load event fires only once, so snipptool_Load is rerun here to resize and
            ' recentre the window for the current image. los keeps this from happening before
            ' the first load.
            If los Then snipptool_Load(Me, New EventArgs())
            snipptool_SizeChanged(Me, New EventArgs())
        End If
    End Sub

    Private Sub btn_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_print.Click
        If drucken.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' PrintPage advances these counters, so they are reset before each print job.
            printsite = 1
            printrow = 1
            print_document.Print()
        End If
    End Sub

    Private Sub lbl_help_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lbl_help.LinkClicked
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub


    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim edgr As Graphics = Graphics.FromImage(pb_1.Image)
        ' firstpic is painted over all edits and the result is recorded like any other step.
        edgr.DrawImage(firstpic, 0, 0)
        pb_1.Refresh()
        saverestore(True)
    End Sub


#Region "* * * Aktionen * * * "

    Private Sub rb_stamp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_stamp.Click, rb_stamp.CheckedChanged
        stamp = rb_stamp.Checked
        If rb_stamp.Checked And los Then
            ' This takes a snapshot for stamp previews; los stops the dialog opening during
            ' setup.
            tempImg = New Bitmap(pb_1.Image)
            Stempel.Show()
        End If
    End Sub

    Private Sub rb_pen_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_pen.Click, rb_pen.CheckedChanged
        drpen = rb_pen.Checked
        ' rb_pen starts checked in the designer; los keeps that from opening Farbewählen
        ' during startup.
        If rb_pen.Checked And los Then
            Farbewählen.Show()
        End If
    End Sub

    Private Sub rb_rubber_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_rubber.CheckedChanged
        ' Any change of the rubber button drops tempImg, so previews and erasing start from
        ' the current image.
        If Not IsNothing(tempImg) Then
            tempImg.Dispose()
            tempImg = Nothing
        End If
        If Not rb_rubber.Checked Then
            rubber = False
            Return
        End If
    End Sub

    Private Sub rb_rubber_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_rubber.Click
        ' With rubber2ndclick, radieren opens only when the rubber was already active, that
        ' is, on the second click.
        If rubber Or Not My.Settings.rubber2ndclick Then _
             radieren.Show()
        rubber = rb_rubber.Checked
        'Überprüfung nach Stempel!!! erster aufruf des Radierens bekommt rubber=false!!!
    End Sub

    Private Sub btn_undo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_undo.Click
        saverestore(False)
    End Sub

#End Region

#Region "* * * Flackern * * * "

    Private Sub tm_hide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tm_hide.Tick
        ' Tick 1 shows the message black on white for 2.5 s, and tick 2 switches to 3 ms
        ' steps. Each later tick lightens the text by 2 until it would pass 254, then the
        ' label hides; starting from black that takes 127 steps.
        iv += 1
        If iv = 1 Then

            lbl_saveinfo.AutoSize = True

            lbl_saveinfo.BackColor = Color.White
            lbl_saveinfo.ForeColor = Color.Black
            lbl_saveinfo.Visible = True
            tm_hide.Interval = 2500
            tm_hide.Start()
        ElseIf iv = 2 Then
            tm_hide.Interval = 3
            tm_hide.Start()

        ElseIf iv < 500 Then
            Dim newc As Integer = (lbl_saveinfo.ForeColor.R + 2)
            If newc > 254 Then
                tm_hide.Enabled = False
                iv = 0 'Reset variabel
                lbl_saveinfo.Visible = False
            Else
                lbl_saveinfo.ForeColor = Color.FromArgb(255, newc, newc, newc)
            End If
        End If
    End Sub

#End Region

#Region "* * * Unkenntlich * * * "

    ''' <summary>
    ''' Blocks snap to a grid of clw by clh from the image origin, so separate selections line
    ''' up. With x 21 and clw 8, the first block starts at 16. clw and clh must be at least 1.
    ''' </summary>
    Private Sub PixelateArea(ByVal x As Integer, ByVal y As Integer, _
         ByVal wid As Integer, ByVal hgt As Integer)
        ' Get the starting corner of the pixelated area.
        Dim x0 As Integer = clw * Int(x \ clw)
        Dim y0 As Integer = clh * Int(y \ clh)

        ' Start averaging.
        For xi As Integer = x0 To x + wid Step clw
            For yi As Integer = y0 To y + hgt Step clh
                ' The loops run to x + wid inclusive, so the last block may reach past the
                ' selection; AverageRectangle clips it at the image edge.
                AverageRectangle(xi, yi, clw, clh)
            Next yi
        Next xi
    End Sub

    Private Sub AverageRectangle(ByVal x As Integer, ByVal y As Integer, _
         ByVal wid As Integer, ByVal hgt As Integer)
        ' Keep the rectangle within the image.
        If x < 0 Then x = 0
        ' Blocks at the right or bottom edge are narrowed to what is left of the image, and a
        ' width or height of 0 or less draws nothing.
        If x + wid >= pb_1.Image.Width Then _
             wid = pb_1.Image.Width - x
        If wid <= 0 Then Exit Sub

        If y < 0 Then y = 0
        If y + hgt >= pb_1.Image.Height Then _
             hgt = pb_1.Image.Height - y
        If hgt <= 0 Then Exit Sub

        ' Average the pixels.
        Dim total_red, total_green, total_blue As Integer
        total_red = 0
        total_green = 0
        total_blue = 0
        For r As Integer = 0 To hgt - 1
            For c As Integer = 0 To wid - 1
                Dim pixel_value As Color = _
                    DirectCast(pb_1.Image, Bitmap). _
                        GetPixel(x + c, y + r)
                total_red += pixel_value.R
                total_green += pixel_value.G
                total_blue += pixel_value.B
            Next c
        Next r
        ' This is an integer average per channel; alpha is set to 255.
        total_red \= wid * hgt
        total_green \= wid * hgt
        total_blue \= wid * hgt

        ' Draw the result onto the image.
        Dim pixel_brush As New SolidBrush(Color.FromArgb( _
            255, total_red, total_green, total_blue))

        Dim gr As Graphics = Graphics.FromImage(pb_1.Image)
        gr.FillRectangle(pixel_brush, x, y, wid, hgt)
        gr.Dispose()
        pixel_brush.Dispose()

    End Sub
#End Region

#Region "* * * SaveAs ContextMenu * * * "
    Private Sub chk_saveas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_saveas.Click
        cm_saveas.Show(sender, New Point(5, 10))
    End Sub

    Private Sub cm_saveas_OpenClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm_saveas.Closed, cm_saveas.Opened
        ' chk_saveas has AutoCheck off, so its pressed look follows only the menu's
        ' visibility.
        chk_saveas.Checked = cm_saveas.Visible
    End Sub

    Private Sub SpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernUnterToolStripMenuItem.Click
        save(1)
    End Sub
#End Region

    Private Sub rb_pixelate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb_pixelate.Click, rb_pixelate.CheckedChanged
        If rb_pixelate.Checked Then _
             unkenntlich.Show()
        pixelate = rb_pixelate.Checked
    End Sub

    Private Sub chk_edit_CheckedChanged(ByVal sender As System.Windows.Forms.CheckBox, ByVal e As System.EventArgs) Handles chk_edit.CheckedChanged
        ' While chk_edit is hidden in the one-row view, setview controls the panels and
        ' nothing changes here.
        If Not sender.Visible Then Return
        Dim v As Boolean = sender.Checked
        sender.Text = IIf(v, "&Zurück", "&Bild bearbeiten")

        pnl_2.Visible = v
        v = Not v
        pnl_1.Visible = v
        If My.Settings.notask Then chk_saveas.Visible = v
    End Sub

    Private Sub chk_email_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_email.Click
        cm_email.Show(sender, New Point(2, 20))
    End Sub


#Region "Email ContextMenu: öffnen/schließen"

    Private Sub cm_email_OpenClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm_email.Closed, cm_email.Opened
        chk_email.Checked = cm_email.Visible
    End Sub

    Private Sub cm_email_Item_Click(ByVal sender As ToolStripMenuItem, ByVal e As System.EventArgs)
        DirectCast(cm_email.Items.Item(My.Settings.emailformat), ToolStripMenuItem).Checked = False
        ' This drops the four-character prefix tmi_ from the item name, so tmi_PNG gives PNG.
        ' Renamed items must keep that prefix.
        Dim strEndung As String = sender.Name.Substring(4)
        Select Case strEndung
            Case "PNG"
                My.Settings.emailformat = 0
            Case "JPG"
                My.Settings.emailformat = 1
            Case "GIF"
                My.Settings.emailformat = 2
            Case "BMP"
                My.Settings.emailformat = 3
            Case "TIF"
                My.Settings.emailformat = 4
        End Select
        sender.Checked = True

    End Sub
#End Region

    Private Sub btn_email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_email.Click
        sendmail(My.Settings.emailformat)
    End Sub

#Region "* * * Zoom * * * "

    'Zoom Funktion
    Private Sub snipptool_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' The wheel steps by zoomdelta percent, which snipptool_KeyUpDown sets.
        dozoom(zoom + IIf(e.Delta > 0, zoomdelta, -zoomdelta))
    End Sub

    Sub dozoom(ByVal zoomf As Integer)
        ' Zoom never drops below 1 %. A 1200 px wide image at 50 % gives a 600 px PictureBox.
        If zoomf < 1 Then zoomf = 1
        zoom = zoomf
        lbl_zoom.Text = zoom & "%"
        pb_1.Width = pb_1.Image.Width * zoom / 100
        pb_1.Height = pb_1.Image.Height * zoom / 100
        ' This recentres the resized PictureBox.
        snipptool_SizeChanged(Me, New EventArgs())

    End Sub

    Private Sub lbl_zoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_zoom.Click
        dozoom(100)
    End Sub

    Private Sub cm_item_zoom_Click(ByVal sender As ToolStripMenuItem, ByVal e As System.EventArgs)
        Try
            ' Menu text such as 125% becomes 125; text that is not a number is ignored by the
            ' Catch.
            Dim z As Integer = sender.Text.Replace("%", "")
            dozoom(z)
        Catch
        End Try
    End Sub

#End Region

    Private Sub rb_cut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_cut.CheckedChanged
        cut = rb_cut.Checked
        If cut Then
            lbl_saveinfo.Text = "Diese Aktion lässt sich nicht Rückgängig machen!"
            tm_hide.Start()
        End If
    End Sub

    Sub makecut(ByVal x As Integer, ByVal y As Integer, ByVal w As Integer, ByVal h As Integer)
        ' Empty selections are ignored.
        If w < 1 Or h < 1 Then Exit Sub
        Dim fromrect As Rectangle = New Rectangle(x, y, w, h)
        ' For a crop, fromrect is drawn at the origin of a new w x h bitmap.
        Dim addrect As Rectangle = New Rectangle(0, 0, w, h)
        transform(addrect, fromrect, False)
    End Sub

    ''' <summary>
    ''' Nothing for Integer is 0, so omitted resolutions leave the new bitmaps at their default.
    ''' Both values must be non-zero to be applied.
    ''' </summary>
    Sub resizeimg(ByVal w As Integer, ByVal h As Integer, Optional ByVal hres As Integer = Nothing, Optional ByVal vres As Integer = Nothing)
        transform(w, h, True, hres, vres)
    End Sub

    Sub transform(ByVal widthOrTarget As Object, ByVal heightOrSource As Object, ByVal all As Boolean, Optional ByVal hres As Integer = Nothing, Optional ByVal vres As Integer = Nothing)
        ' A 1x1 bitmap is the placeholder clearback leaves for an empty undo step. Only real
        ' steps are scaled or cropped; placeholders are recreated as 1x1.
        Dim laststepex As Boolean = Not laststep.Width = 1
        Dim beforestepex As Boolean = Not beforestep.Width = 1
        '100% Größe des Bildes
        Dim w As Integer = If(all, widthOrTarget, widthOrTarget.Width)
        Dim h As Integer = If(all, heightOrSource, widthOrTarget.Height)

        Dim newsize As New Bitmap(w, h)
        Dim prevnewsize As New Bitmap(w, h)
        Dim firstpicsize As New Bitmap(w, h)
        Dim newimg As New Bitmap(w, h)

        If Not (hres = Nothing) And Not (vres = Nothing) Then
            newsize.SetResolution(hres, vres)
            prevnewsize.SetResolution(hres, vres)
            firstpicsize.SetResolution(hres, vres)
            newimg.SetResolution(hres, vres)
        End If
        'DrawImage

        Dim lastgr As Graphics = Graphics.FromImage(newsize)
        Dim beforegr As Graphics = Graphics.FromImage(prevnewsize)
        Dim firstgr As Graphics = Graphics.FromImage(firstpicsize)
        Dim imagegr As Graphics = Graphics.FromImage(newimg)

        If all Then
            If laststepex Then lastgr.DrawImage(laststep, 0, 0, widthOrTarget, heightOrSource)
            If beforestepex Then beforegr.DrawImage(beforestep, 0, 0, widthOrTarget, heightOrSource)
            firstgr.DrawImage(firstpic, 0, 0, widthOrTarget, heightOrSource)
            imagegr.DrawImage(pb_1.Image, 0, 0, widthOrTarget, heightOrSource)
        Else
            If laststepex Then lastgr.DrawImage(laststep, widthOrTarget, heightOrSource, GraphicsUnit.Pixel)
            If beforestepex Then beforegr.DrawImage(beforestep, widthOrTarget, heightOrSource, GraphicsUnit.Pixel)
            firstgr.DrawImage(firstpic, widthOrTarget, heightOrSource, GraphicsUnit.Pixel)
            imagegr.DrawImage(pb_1.Image, widthOrTarget, heightOrSource, GraphicsUnit.Pixel)
        End If
        lastgr.Dispose() : beforegr.Dispose() : firstgr.Dispose() : imagegr.Dispose()
        laststep.Dispose() : beforestep.Dispose() : firstpic.Dispose()
        laststep = If(laststepex, New Bitmap(newsize), New Bitmap(1, 1))
        beforestep = If(beforestepex, New Bitmap(prevnewsize), New Bitmap(1, 1))
        firstpic = New Bitmap(firstpicsize)
        newsize.Dispose() : prevnewsize.Dispose() : firstpicsize.Dispose()
        If Not (hres = Nothing) And Not (vres = Nothing) Then
            laststep.SetResolution(hres, vres)
            beforestep.SetResolution(hres, vres)
            firstpic.SetResolution(hres, vres)
        ElseIf firstpic.HorizontalResolution = 0 Then
            ' A cut passes no resolution, and under Mono a new Bitmap has 0 dpi, which undo's
            ' SetResolution refuses: as in newImage, such steps get 96 dpi.
            laststep.SetResolution(96, 96) : beforestep.SetResolution(96, 96) : firstpic.SetResolution(96, 96)
        End If
        ' The previews repaint tempImg, so it takes the new size too.
        If Not IsNothing(tempImg) Then tempImg.Dispose()
        tempImg = New Bitmap(newimg)
        ' With notonlysize False, newImage does not call clearback, so the firstpic and undo
        ' steps built above are kept.
        newImage(newimg, True, False)
        ' The form stays in edit mode after the change.
        chk_edit.Checked = True
    End Sub

#Region "* * * Key Up/Down / Strg / Shift * * * "
    Private Sub snipptool_KeyUpDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown, Me.KeyUp
        ' This runs on key down and up, so releasing a modifier changes the step at once: none
        ' 2, Shift 1, Ctrl 3, Ctrl+Shift 5.
        If e.Control And e.Shift Then
            zoomdelta = 5
        ElseIf e.Control Then
            zoomdelta = 3
        ElseIf e.Shift Then
            zoomdelta = 1
        Else
            zoomdelta = 2
        End If
    End Sub
#End Region

    Private Sub rb_resize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb_resize.Click, rb_resize.CheckedChanged
        resizeing = rb_resize.Checked
        If resizeing Then
            groesseaendern.Show()
        End If
    End Sub


#Region "* * * Zwischenablage Bild * * * "

    ''' <summary>
    ''' Setzt die Zwischenablage oder fügt sie hinzu
    ''' </summary>
    ''' <param name="img">Das Bild (Bitmap) der Bild Box</param>
    ''' <remarks></remarks>
    Sub SetClipboard(ByVal img As Bitmap)
        ' Tag 0 marks the indicator idle, so a click copies by hand.
        If My.Settings.copyclipboard Then
            CopyToClipboard(img)
        Else
            pb_clipboard.Image = My.Resources.ClipboardNone
            tt.SetToolTip(pb_clipboard, "Das Bild befindet sich nicht in der Zwischenablage. (klicken, um das Bild zu kopieren)")
            pb_clipboard.Tag = "0"
        End If
    End Sub

    ''' <summary>
    ''' Kopiert ein Bild in die Zwischenablage (Ohne Überprüfung der Einstellungen)
    ''' </summary>
    ''' <param name="img">Das Bild (Bitmap) der Bild Box</param>
    ''' <remarks></remarks>
    Sub CopyToClipboard(ByVal img As Bitmap)
        ' Tag 1 marks a copy in progress, and pb_clipboard_Click ignores clicks until it is
        ' back to 0.
        pb_clipboard.Tag = "1"
        pb_clipboard.Image = My.Resources.ClipboardLoading
        tt.SetToolTip(pb_clipboard, "Bitte warten...")

        ' True keeps the data on the clipboard after the program exits.
        Clipboard.SetDataObject(img, True)

        Dim timer As Integer = Environment.TickCount
        ' This waits 200 ms while pumping messages so the loading icon is drawn; other events
        ' can run during the wait.
        Do While (Environment.TickCount - timer) < 200
            Application.DoEvents()
        Loop

        pb_clipboard.Image = My.Resources.ClipboardCheck
        tt.SetToolTip(pb_clipboard, "Das Bild befindet sich in der Zwischenablage.")
        pb_clipboard.Tag = "0"
    End Sub

    ''' <summary>
    ''' Kopiert das Bild aus der Bildbox in die Zwischenablage
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pb_clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb_clipboard.Click
        ' The designer sets Tag to 1, so clicks do nothing until SetClipboard or a copy has
        ' set it to 0.
        If pb_clipboard.Tag <> "1" Then _
             CopyToClipboard(pb_1.Image)
    End Sub
#End Region

End Class
