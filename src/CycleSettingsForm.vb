''' <summary>
''' A tray-resident desktop wallpaper changer: it picks .jpg, .bmp or .gif files from the folder in
''' picturesPathTextBox, applies one as the desktop background, and chooses the display style by
''' comparing the image's size with the primary screen. It also lists the folder's images with three
''' stretched thumbnails for manual choice. Two timers drive the automatic work: tmr counts ticks
''' toward a random change, and tmrup runs updatewp, which downloads numbered files and applies the
''' last one through NewDesktop. My.Settings.LastImageShown is shared state, excluded from both the
''' random pick and the list. Load applies a background, fills the list, syncs the startup entry and
''' timers, then hides the form.
''' </summary>
Public Class CycleSettingsForm
    ''' <summary>
    ''' List indexes of the images currently in pbox1, pbox2 and pbox3; set by
    ''' listb_SelectedIndexChanged, zeroed on Load, and bounds-checked before the thumbnail click
    ''' handlers use them.
    ''' </summary>
    Dim cp1, cp2, cp3 As Integer
    ''' <summary>
    ''' Ticks counted by tmr_Tick since the last automatic change; reset to 0 each time the
    ''' threshold is reached.
    ''' </summary>
    Dim cnum As Integer = 0
    ''' <summary>
    ''' Target path of the most recent download that passed the folder check; updatewp applies it
    ''' after its loop.
    ''' </summary>
    Dim lastup As String = ""
    ''' <summary>
    ''' A single generator reused for every random pick in DetermineImageFile.
    ''' </summary>
    Dim rnd As New Random
    ''' <summary>
    ''' The bitmaps held by the three picture boxes are kept here so each can be disposed before its
    ''' replacement is loaded.
    ''' </summary>
    Dim MyImage As Bitmap
    Dim MyImage2 As Bitmap
    Dim MyImage3 As Bitmap

    ' Initialize the form.
    Public Sub New()
        ' Initialize the form's components.
        Me.InitializeComponent()


        ' On first run the folder falls back to MyPictures and is saved. Otherwise a background is
        ' applied immediately, and Load applies another one later.
        If My.Settings.PicturesFolder Is Nothing OrElse My.Settings.PicturesFolder.Length = 0 Then

            ' No pictures path, use MyPictures as a reasonable default
            My.Settings.PicturesFolder = My.Computer.FileSystem.SpecialDirectories.MyPictures

            ' Update the form
            Me.picturesPathTextBox.Text = My.Settings.PicturesFolder

            ' Save the settings
            My.Settings.Save()
        Else
            ChangeDesktopBackground()
        End If

        ' Initialize the combo boxes.
        Me.largerImagesComboBox.DataSource = [Enum].GetNames(GetType(DesktopBackgroundStyle))
        ' Every combo box lists every DesktopBackgroundStyle name, so DetermineImageStyle can turn
        ' the selected text back into the enum with Enum.Parse.
        Me.smallImagesComboBox.DataSource = [Enum].GetNames(GetType(DesktopBackgroundStyle))
        Me.smallestImagesComboBox.DataSource = [Enum].GetNames(GetType(DesktopBackgroundStyle))

    End Sub

    ''
    '' When the user clicks on the "PicturesPath" browse button, open up
    '' a FolderUI dialog box to allow the user to choose another path.
    ''
    Private Sub picturesPathBrowseButton_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles picturesPathBrowseButton.Click

        ' Get the currently-selected pictures path
        Me.pictureFolderBrowserDialog.SelectedPath = Me.picturesPathTextBox.Text

        ' Show the FolderUI
        If Me.pictureFolderBrowserDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Me.picturesPathTextBox.Text = Me.pictureFolderBrowserDialog.SelectedPath
            ' Rebuild the thumbnail list for the newly chosen folder.
            Call relist()
        End If
    End Sub

    ''
    '' When the user selects or unselects the autostart checkbox, add/remove
    '' the appropriate registry entry.
    ''
    Private Sub autostartCheckbox_CheckedChanged( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    )
        If Me.autostartCheckbox.Checked Then
            WindowsAPI.AddStartupItem( _
                "ElnoTix", _
                System.Reflection.Assembly.GetEntryAssembly.Location _
            )
        Else
            WindowsAPI.RemoveStartupItem("ElnoTix")
        End If
    End Sub

    ''
    '' When the "Set the Desktop Background" button is clicked, then
    '' set the desktop background based on the current settings.
    ''
    Private Sub cycleButton_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    )
        ChangeDesktopBackground()
    End Sub

    ''' <summary>
    ''' Applies one given file as the background, unlike ChangeDesktopBackground's random pick;
    ''' thumbnail clicks, bbtwall, download and updatewp all route through here.
    ''' </summary>
    Private Sub NewDesktop(ByVal url As String)

        ' If the Bitmap constructor fails on a missing or non-image file, Resume Next leaves
        ' objImg as Nothing, and the check below then reports it.
        On Error Resume Next

        ' Save the Settings
        My.Settings.Save()

        ' Get information about the image to display
        Dim objImg As New Bitmap(url.Replace("\", IO.Path.DirectorySeparatorChar))

        ' If no image file is returned, then get outta here...
        If objImg Is Nothing Then
            MessageBox.Show("Sorry, either no images in specified folder, or I gave up due to so many non-image files.")
            Return
        End If

        ' We've got the "next" image file to show, now show it
        Dim objStyle As DesktopBackgroundStyle = DetermineImageStyle(objImg)
        WindowsAPI.SetDesktopBackground(objImg, objStyle)
        ' The bitmap is disposed only after SetDesktopBackground has received it, so the file is
        ' released once the background is set.
        objImg.Dispose()

    End Sub

    ''
    '' Sets the new desktop image given the user's current settings.
    ''
    Private Sub ChangeDesktopBackground()

        ' Any error inside, including a bad style string from DetermineImageStyle, is resumed past
        ' rather than raised to the timer or click handler.
        On Error Resume Next

        ' Save the Settings
        My.Settings.Save()

        ' Get information about the image to display
        Dim objImg As Bitmap = DetermineImageFile()

        ' If no image file is returned, then get outta here...
        If objImg Is Nothing Then
            ' Reached when DetermineImageFile found no candidate or could not build the bitmap.
            MessageBox.Show("Sorry, either no images in specified folder, or I gave up due to so many non-image files.")
            Return
        End If

        ' We've got the "next" image file to show, now show it
        Dim objStyle As DesktopBackgroundStyle = DetermineImageStyle(objImg)
        WindowsAPI.SetDesktopBackground(objImg, objStyle)
        objImg.Dispose()

    End Sub

    ''
    '' This utility function returns the next file to display as the desktop
    '' background image.
    ''
    Private Function DetermineImageFile() As Bitmap

        ' A failing directory read is resumed past and leaves astrFiles as Nothing, which the
        ' fallback check below tests for.
        On Error Resume Next

        ' Get the list of possible files to display
        Dim objDirectorySearchScope As IO.SearchOption = IO.SearchOption.TopDirectoryOnly
        If Me.subfoldersCheckbox.Checked Then
            ' If they've specified the ability to search sub-folders, then change search scope
            objDirectorySearchScope = IO.SearchOption.AllDirectories
        End If

        ' Every file is fetched with "*" and then filtered by extension, because GetFiles takes
        ' only one pattern.
        Dim astrFiles() As String = IO.Directory.GetFiles(Me.picturesPathTextBox.Text, "*", objDirectorySearchScope)

        ' Only display pictures with the given file extensions
        Dim strExtension As String
        Dim lstImageFiles As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()
        For Each strFile As String In astrFiles

            strExtension = IO.Path.GetExtension(strFile).ToLower()
            ' The extension is searched for inside the fixed list string. For example, "Sun.JPG"
            ' lowers to ".jpg" and is found, while ".png" returns -1 and is dropped. The last
            ' image shown is excluded so that consecutive picks differ.
            If strExtension <> "" AndAlso ".jpg .bmp .gif".IndexOf(strExtension) > -1 AndAlso _
               Not strFile.EndsWith("www_elnotix_com.bmp") AndAlso _
                strFile <> My.Settings.LastImageShown Then
                lstImageFiles.Add(strFile)
            End If

        Next

        ' If the only image is the one already shown, it is put back so a single-image folder
        ' still yields a background. For example, a folder holding only a.jpg, last shown, gives
        ' an empty list, and a.jpg is re-added.
        If lstImageFiles.Count = 0 AndAlso astrFiles IsNot Nothing AndAlso Array.IndexOf(astrFiles, My.Settings.LastImageShown) > -1 Then lstImageFiles.Add(My.Settings.LastImageShown)
        ' No usable images: the caller shows its message and leaves the background unchanged.
        If lstImageFiles.Count = 0 Then Return Nothing


        ' Get a random index into the array
        Dim strFilePath As String = lstImageFiles.Item(rnd.Next(lstImageFiles.Count))

        ' Update our data with the newly-selected image
        My.Settings.LastImageShown = strFilePath
        ' The choice is saved at once, so the next pick excludes it even after a restart.
        My.Settings.Save()

        ' Return the image back to the caller
        Return New Bitmap(strFilePath)

    End Function

    ''
    '' This utility function is called to compute the desktop wallpaper
    '' given an image, the resolution of the screen, and the settings
    '' the user has specified for different size image.
    ''
    Private Function DetermineImageStyle(ByVal img As Bitmap) As DesktopBackgroundStyle
        ' Sizes of the current desktop and of the image
        Dim screenHeight As Integer
        Dim screenWidth As Integer
        Dim imgHeight As Integer
        Dim imgWidth As Integer
        ' The side length in pixels at or below which an image counts as "smallest"; non-numeric
        ' text makes Integer.Parse throw.
        Dim thresholdSize As Integer = Integer.Parse(Me.smallestImagesSize.Text)

        ' First, get the size of the image
        imgHeight = img.Height
        imgWidth = img.Width

        ' Next, get the resolution of the current desktop
        screenHeight = Windows.Forms.Screen.PrimaryScreen.Bounds.Height
        screenWidth = Windows.Forms.Screen.PrimaryScreen.Bounds.Width

        ' Compare the images to see which category it falls in
        Dim strImageStyle As String
        ' The larger-than-screen test comes first, then the threshold. On a 1920x1080 screen with
        ' threshold 256, a 2000x900 image is larger, 200x200 is smallest, and 800x600 is small.
        If imgWidth > screenWidth OrElse imgHeight > screenHeight Then
            ' Image is bigger than the desktop
            strImageStyle = Me.largerImagesComboBox.Text
        ElseIf imgWidth <= thresholdSize AndAlso _
               imgHeight <= thresholdSize Then
            ' Image is no bigger than the threshold size
            strImageStyle = Me.smallestImagesComboBox.Text
        Else
            ' Image is smaller than the desktop
            strImageStyle = Me.smallImagesComboBox.Text
        End If

        ' Parse the DesktopBackground style based on the string representation
        Return [Enum].Parse(GetType(DesktopBackgroundStyle), strImageStyle)
    End Function

    ''
    '' When a user clicks the close button, simply hide the window (app exits only via
    '' the AppContextMenu).
    ''
    Private Sub closeButton_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    )

        ' Save the settings
        My.Settings.Save()

        ' Hide the dialog
        Me.Visible = False
    End Sub

    ''
    '' Left mouse clicking changes the background
    ''
    Private Sub appNotifyIcon_MouseClick( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles appNotifyIcon.MouseClick

        ' Only the left button changes the background here.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ChangeDesktopBackground()
        End If

    End Sub

    ''
    '' Double clicking shows the settings window
    ''
    Private Sub appNotifyIcon_MouseDoubleClick( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs _
    ) Handles appNotifyIcon.MouseDoubleClick

        Me.Visible = True
    End Sub

    ''
    '' The context menu "Show Settings" menu item click event handler
    ''
    Private Sub showSettingsToolStripMenuItem_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles showSettingsToolStripMenuItem.Click

        Me.Visible = True
    End Sub

    ''
    '' The context menu "Quit" menu item handler
    ''
    Private Sub quitToolStripMenuItem_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles quitToolStripMenuItem.Click

        ' Hide the associated icon (so it's not left over after we exit the app)
        Me.appNotifyIcon.Visible = False

        ' Exit the application
        Application.Exit()
    End Sub

    Private Sub changeNowToolStripMenuItem_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles changeNowToolStripMenuItem.Click

        Me.ChangeDesktopBackground()
    End Sub

    Private Sub CycleSettingsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each step below still runs if an earlier one throws.
        On Error Resume Next
        cp1 = 0
        cp2 = 0
        cp3 = 0
        Call ChangeDesktopBackground()
        Call relist()

        ' The startup entry is re-synced with the checkbox on every launch, using the same
        ' add/remove pair as the checkbox handler.
        If Me.autostartCheckbox.Checked Then
            WindowsAPI.AddStartupItem( _
                "ElnoTix", _
                System.Reflection.Assembly.GetEntryAssembly.Location)
        Else
            WindowsAPI.RemoveStartupItem("ElnoTix")
        End If
        ' The cycle timer runs only while chkauto is checked, matching chkauto_CheckedChanged.
        If chkauto.Checked Then
            tmr.Enabled = True
        Else
            tmr.Enabled = False
        End If
        ' The help page is loaded with the running product version appended as a query value.
        webhelp.Navigate("http://elnotix.example/app/help.php?version=" & System.Windows.Forms.Application.ProductVersion)
        If chkdown.Checked Then
            tmrup.Enabled = True
        Else
            tmrup.Enabled = False
        End If
        ' Hide is queued so it runs after Load returns and the form has been shown, leaving only
        ' the tray icon visible at startup.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
    End Sub
    ''' <summary>
    ''' Fills listb with the bare names of images directly in the folder. It searches the top level
    ''' only, even when subfolder search is on for random picks, and applies the same extension and
    ''' exclusion filter as DetermineImageFile.
    ''' </summary>
    Public Function relist()
        ' Any error jumps to the end and leaves the list with whatever was added so far.
        On Error GoTo k
        Me.listb.Items.Clear()

        Dim astrFiles() As String = IO.Directory.GetFiles(Me.picturesPathTextBox.Text)

        ' Only display pictures with the given file extensions
        Dim strExtension As String
        For Each strFile As String In astrFiles
            strExtension = IO.Path.GetExtension(strFile).ToLower()
            If strExtension <> "" AndAlso ".jpg .bmp .gif".IndexOf(strExtension) > -1 AndAlso _
               Not strFile.EndsWith("www_elnotix_com.bmp") AndAlso _
                strFile <> My.Settings.LastImageShown Then
                ' The folder prefix and every separator are stripped, so listb holds bare names.
                ' For example, C:\Pics\sun.jpg becomes "sun.jpg". The selection handlers rebuild
                ' full paths by prefixing the folder and "\".
                strFile = strFile.Replace(Me.picturesPathTextBox.Text, "") : strFile = strFile.Replace(IO.Path.DirectorySeparatorChar, "")
                Me.listb.Items.Add(strFile)
            End If
        Next
k:
    End Function

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripProgressBar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub pic3_LoadProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

    End Sub

    Private Sub pic1_LoadProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://elnotix.example")
    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("ymsgr:sendIM?support_desk")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ChangeDesktopBackground()
    End Sub

    Private Sub TabPage2_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles TabPage2.ChangeUICues

    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub

    Private Sub groupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupBox1.Enter

    End Sub

    Private Sub listb_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listb.SelectedIndexChanged
        ''
        '' Show the selected image and the two after it
        ''
        On Error Resume Next

        Dim ln, lnum, lnum2, lnum3 As Integer
        ln = listb.Items.Count
        ' The next two indexes wrap to the start of the list.
        lnum = listb.SelectedIndex : lnum2 = lnum + 1 : lnum3 = lnum2 + 1
        ' In a single-line If, both colon-separated assignments are conditional. With 5 items and
        ' index 4 selected, lnum2 becomes 0 and lnum3 becomes 1. With index 3, lnum2 is 4 and
        ' lnum3 wraps to 0 on the next test.
        If lnum2 > ln - 1 Then lnum2 = 0 : lnum3 = lnum2 + 1
        If lnum3 > ln - 1 Then lnum3 = 0
        cp1 = lnum : cp2 = lnum2 : cp3 = lnum3
        ' Only as many boxes as there are items are refilled. With 2 items, pbox3 keeps its
        ' previous image.
        If ln > 0 Then
            ShowMyImage(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(lnum), 152, 130)
        End If
        If ln > 1 Then
            ShowMyImage2(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(lnum2), 152, 130)
        End If
        If ln > 2 Then
            ShowMyImage3(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(lnum3), 152, 118)
        End If

    End Sub

    Private Sub pbox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbox1.Click
        ' The guard covers stale indexes after relist shrinks or clears the list.
        If cp1 < 0 OrElse cp1 >= Me.listb.Items.Count Then Return
        NewDesktop(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(cp1))
    End Sub

    ''' <summary>
    ''' ShowMyImage, ShowMyImage2 and ShowMyImage3 are identical apart from the field and the
    ''' picture box they use. Errors such as an unreadable file are resumed past.
    ''' </summary>
    Public Sub ShowMyImage(ByVal fileToDisplay As String, ByVal xSize As Integer, ByVal ySize As Integer)
        On Error Resume Next

        If Not MyImage Is Nothing Then
            ' Releasing the earlier bitmap drops its hold on its file before the next one is
            ' opened.
            MyImage.Dispose()
        End If

        pbox1.SizeMode = PictureBoxSizeMode.StretchImage
        MyImage = New Bitmap(fileToDisplay.Replace("\", IO.Path.DirectorySeparatorChar))
        ' StretchImage scales the bitmap into this fixed client size whatever the image's aspect
        ' ratio.
        pbox1.ClientSize = New Size(xSize, ySize)
        pbox1.Image = MyImage
    End Sub

    Public Sub ShowMyImage2(ByVal fileToDisplay As String, ByVal xSize As Integer, ByVal ySize As Integer)
        On Error Resume Next

        If Not MyImage2 Is Nothing Then
            MyImage2.Dispose()
        End If

        pbox2.SizeMode = PictureBoxSizeMode.StretchImage
        MyImage2 = New Bitmap(fileToDisplay.Replace("\", IO.Path.DirectorySeparatorChar))
        pbox2.ClientSize = New Size(xSize, ySize)
        pbox2.Image = MyImage2
    End Sub

    Public Sub ShowMyImage3(ByVal fileToDisplay As String, ByVal xSize As Integer, ByVal ySize As Integer)
        On Error Resume Next

        If Not MyImage3 Is Nothing Then
            MyImage3.Dispose()
        End If

        pbox3.SizeMode = PictureBoxSizeMode.StretchImage
        MyImage3 = New Bitmap(fileToDisplay.Replace("\", IO.Path.DirectorySeparatorChar))
        pbox3.ClientSize = New Size(xSize, ySize)
        pbox3.Image = MyImage3
    End Sub

    Private Sub pbox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbox2.Click
        If cp2 < 0 OrElse cp2 >= Me.listb.Items.Count Then Return
        NewDesktop(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(cp2))
    End Sub

    Private Sub bbtwall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bbtwall.Click
        ' With nothing selected, the path is just the folder plus "\". The bitmap then fails to
        ' load in NewDesktop, and the "no images" message is shown.
        NewDesktop(Me.picturesPathTextBox.Text & "\" & Me.listb.SelectedItem)
    End Sub

    Private Sub pbox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbox3.Click
        If cp3 < 0 OrElse cp3 >= Me.listb.Items.Count Then Return
        NewDesktop(Me.picturesPathTextBox.Text & "\" & Me.listb.Items.Item(cp3))
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Removes the fixed wall-folder prefix and re-adds it with "go-go-" in front of the remainder,
    ''' so a remainder of sun.jpg becomes go-go-sun.jpg under the same prefix.
    ''' </summary>
    Private Function dwn(ByVal url As String) As String
        Dim ul As String
        ul = url.Replace("http://elnotix.example/wall/", "")
        ul = "http://elnotix.example/wall/go-go-" & ul
        Return ul
    End Function
    ''' <summary>
    ''' Fetches a URL into the pictures folder, named from the final response path. It returns True
    ''' only when the file was written. It returns False when the target falls outside the folder,
    ''' when checkExisting finds the file already present, or on any error.
    ''' </summary>
    Public Function download(ByVal url As String, ByVal checkExisting As Boolean) As Boolean
        Dim rtr As Boolean = False
        On Error GoTo e
        Dim filePath As String
        Dim fileStream As IO.FileStream = Nothing
        Dim req As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(url), System.Net.HttpWebRequest)
        Dim rep As Net.HttpWebResponse = DirectCast(req.GetResponse, System.Net.HttpWebResponse)
        ' ResponseUri reflects any redirect, so the saved name follows the server's final address.
        ' For example, "/wall/my%20pic.jpg" becomes "my_pic.jpg". Any query string stays in the
        ' name.
        Dim filename As String = rep.ResponseUri.PathAndQuery
        filename = filename.Replace("/wall/", "") : filename = filename.Replace("%20", "_")

        filePath = Me.picturesPathTextBox.Text & "\" & filename
        Dim baseFull As String = IO.Path.GetFullPath(Me.picturesPathTextBox.Text & "\")
        Dim targetFull As String = IO.Path.GetFullPath(filePath)
        ' GetFullPath resolves ".." segments, so the target must sit strictly inside the folder.
        ' With folder C:\Pics, a name "..\x.jpg" resolves to C:\x.jpg and is refused, and an empty
        ' name resolves to the folder itself and fails the length test.
        If Not targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase) OrElse _
           targetFull.Length <= baseFull.Length Then
            rep.Close()
            Return False
        End If
        rtr = True
        ' In update mode (checkExisting True), an existing file counts as a failure and is not
        ' fetched. New files are saved but not applied here.
        If checkExisting Then
            If IO.File.Exists(filePath) Then
                rtr = False
            Else
                rtr = True
            End If
        End If
        If rtr Then
            Dim responseStream As IO.Stream = rep.GetResponseStream()
            ' The upper bound is inclusive, so the buffer holds 100,000,001 bytes. A body whose
            ' declared length exceeds this makes Read throw, which ends in the error branch.
            Dim bytesBuffer As Byte() = New Byte(100000000) {}
            ' When the server gives no length (-1), up to the whole buffer is read.
            Dim fileLength As Integer = If(rep.ContentLength < 0, bytesBuffer.Length, CInt(rep.ContentLength))
            Dim offset As Integer = 0
            ' Reading continues until the declared length is consumed or the stream reports end
            ' with 0 bytes.
            While fileLength > 0
                Dim read As Integer = responseStream.Read(bytesBuffer, offset, fileLength)
                If read = 0 Then
                    Exit While
                End If

                offset += read
                fileLength -= read
            End While

            fileStream = New IO.FileStream(filePath, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            ' Only the bytes actually received, counted in offset, are written.
            fileStream.Write(bytesBuffer, 0, offset)
            responseStream.Close() : fileStream.Close()
            If Not checkExisting Then
                Call NewDesktop(filePath)
            End If

        End If
        ' Set for any path that passed the folder check, including one skipped because it already
        ' existed.
        lastup = filePath
        rep.Close()
        Return rtr
' The error branch closes whatever was opened and reports failure.
e:
        If fileStream IsNot Nothing Then fileStream.Close()
        If rep IsNot Nothing Then rep.Close()
        Return False
    End Function
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call relist()
    End Sub

    Private Sub autostartCheckbox_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub closeButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        My.Settings.Save()
        ' Hide the dialog
        Me.Visible = False
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        My.Settings.Save()
        ' Hide the dialog
        Me.Visible = False
    End Sub

    Private Sub TabPage4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub tmr_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmr.Disposed

    End Sub

    ''' <summary>
    ''' In "Minutes" mode the change fires every numcyc ticks; otherwise every numcyc×60 ticks. For
    ''' example, numcyc 5 gives 5 or 300 ticks.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        On Error Resume Next
        cnum = cnum + 1
        If tpcyc.Text = "Minutes" Then
            If cnum >= numcyc.Value Then
                cnum = 0 : ChangeDesktopBackground()
            End If
        Else
            If cnum >= numcyc.Value * 60 Then
                cnum = 0 : ChangeDesktopBackground()
            End If
        End If
        If Me.Visible Then
            ' The web control is refreshed on every tick, but only while the settings window is
            ' visible.
            web.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same add/remove logic as Load, so the registry entry follows the checkbox immediately.
    ''' </summary>
    Private Sub autostartCheckbox_CheckedChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostartCheckbox.CheckedChanged
        If Me.autostartCheckbox.Checked Then
            WindowsAPI.AddStartupItem( _
                "ElnoTix", _
                System.Reflection.Assembly.GetEntryAssembly.Location)
        Else
            WindowsAPI.RemoveStartupItem("ElnoTix")
        End If
    End Sub

    Private Sub autostartCheckbox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostartCheckbox.Click

    End Sub

    Private Sub chkauto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkauto.CheckedChanged
        If chkauto.Checked Then
            tmr.Enabled = True
        Else
            tmr.Enabled = False
        End If
    End Sub

    Private Sub cycleButton_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cycleButton.Click
        ChangeDesktopBackground()
    End Sub

    Private Sub webnews_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webnews.DocumentCompleted

    End Sub
    ''' <summary>
    ''' Tries the numbered files 0 to 9 under the fixed prefix in update mode, then applies lastup
    ''' only if the final attempt succeeded. The progress form is shown and hidden only when this
    ''' window is visible.
    ''' </summary>
    Public Sub updatewp()
        Dim down As Boolean = False, failures As Byte = 0
        Dim ul As String = "http://elnotix.example/wall/go-go-"
        If Me.Visible Then
            frmupdate.Show()
        End If
        ' The bar is set even while the form is hidden.
        frmupdate.pb.Value = 1
        Dim ic As Byte
        For ic = 0 To 9
            down = download(ul & ic & ".jpg", True)
            If Not down Then
                failures = failures + 1
            End If
            ' Failures need not be consecutive, and an already-present file counts as one. If 0
            ' exists, 1 is new and 2 exists, the loop stops after 2.
            If failures = 2 Then
                Exit For
            End If
            If Me.Visible Then
                frmupdate.pb.Value = 1 + ic
            End If
        Next
        If Me.Visible Then
            frmupdate.Visible = False
        End If
        ' down holds only the last call's result. In the example above it is False, so nothing is
        ' applied even though file 1 was saved.
        If down Then
            NewDesktop(lastup)
        End If
    End Sub
    Private Sub tmrup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrup.Tick
        ' The checkbox is re-checked on each tick, in addition to chkdown_CheckedChanged enabling
        ' or disabling the timer.
        If chkdown.Checked Then
            updatewp()
        End If
    End Sub

    Private Sub cmdup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdup.Click
        Call updatewp()
    End Sub

    Private Sub chkdown_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkdown.CheckedChanged
        If chkdown.Checked Then
            tmrup.Enabled = True
        Else
            tmrup.Enabled = False
        End If
    End Sub

    Private Sub webhelp_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webhelp.DocumentCompleted
    End Sub

    Private Sub webhelp_FileDownload(ByVal sender As Object, ByVal e As System.EventArgs) Handles webhelp.FileDownload

    End Sub

    Private Sub webhelp_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles webhelp.Navigating
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("http://software-links.example")
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        Process.Start("http://movie-links.example")
    End Sub
End Class
