' Moves chosen photos aside, queues their FTP uploads, and writes the import files that refer to
' those photos by their remote addresses. UploadImagesAndCreateFiles numbers every photo into a
' folder named after the SKU, moves each original into a MovedOriginals folder beside it, and adds
' the upload to the shared uploads queue. It then turns the primary and non-primary sets into
' remote addresses for Writeimages, between WriteProperties and WriteSpecifics. BackgroundWorker1
' empties the queue in DoWork, and RunWorkerCompleted starts it again if more uploads were queued
' in the meantime. InitializeFiles opens the three output writers with their header rows, and
' CreateWebsiteCategories turns an instrument category into the list of website category IDs.
Imports System.ComponentModel
Imports System.IO
Imports System.Net

Partial Public Class Form1
   Inherits System.Windows.Forms.Form


   ''' <summary>
   ''' Photos is a shared field: the selected items are added to it here and it is cleared at the
   ''' end, so each call starts from an empty primary list.
   ''' </summary>
   Friend Sub UploadImagesAndCreateFiles(nonselecteditems As List(Of String), selecteditems As List(Of String))
      ' photoChooser must not be Nothing when this runs, because it is closed, disposed and cleared
      ' here. Any later use needs a new Form3.
      photoChooser.Close()
      photoChooser.Dispose()
      photoChooser = Nothing
      GC.Collect()
      Dim nonPrimaryPhotos = New List(Of String)
      Dim index = 1
      Dim wholeset = New List(Of String)
      ' The order of wholeset fixes the remote numbering, with non-selected items first and then
      ' selected ones: with non-selected a and b and selected c, a becomes SKU1.jpg, b SKU2.jpg
      ' and c SKU3.jpg.
      For Each item1 In nonselecteditems
         wholeset.Add(item1)
         nonPrimaryPhotos.Add(item1)
      Next
      For Each item In selecteditems
         wholeset.Add(item)
      Next

      Dim newsetofaddresses = New List(Of String)
      For Each item2 In selecteditems
         Photos.Add(item2)
      Next
      Dim newPrimaryPhotoset = New List(Of String)


      GC.Collect()
      ' Any failure of the directory request, including a folder that already exists, is caught
      ' and passed over, so the files are still moved and queued.
      Try
         ' Uploads go to a subfolder named after the SKU. This request creates that folder where
         ' the uploads below go.
         Dim FolderMaker As FtpWebRequest = WebRequest.Create(ftpurlstring & txtSKU.Text)
         FolderMaker.Method = WebRequestMethods.Ftp.MakeDirectory

         FolderMaker.Credentials = New NetworkCredential("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")


         Dim response As FtpWebResponse = FolderMaker.GetResponse()
         Console.WriteLine(response.StatusDescription)
         response.Close()
      Catch
      End Try
      ' Maps each original local path to its remote address, so the primary and non-primary lists,
      ' which hold original paths, can still be translated after the files are moved. Each path
      ' may appear only once across both lists, because SortedList.Add throws on a duplicate key
      ' and ends the method partway through the moves.
      Dim translator = New SortedList
      For Each item As String In wholeset

         Dim upload As New UploadyThing
         ' The index starts at 1 and goes up once per photo. For SKU AB12 the first address is
         ' ftpurlstring & "AB12/AB121.jpg".
         upload.FTPAddress = ftpurlstring & txtSKU.Text & "/" & txtSKU.Text & index.ToString & ".jpg"
         upload.LocalAddress = item
         ' The key is taken before LocalAddress is changed to the moved location, so the lookups
         ' further down match the caller's paths.
         translator.Add(upload.LocalAddress, upload.FTPAddress)

         newsetofaddresses.Add(upload.FTPAddress)
         Dim newloc = GetMovedAddress(upload.LocalAddress)
         ' The file is moved before it is queued, so the worker uploads from the MovedOriginals
         ' copy. A name that an earlier photo already holds there gets a number, as in
         ' front(1).jpg, so that photo is kept.
         Dim taken = 0
         Dim firstloc = newloc
         While File.Exists(newloc)
            taken += 1
            ' ChangeExtension with Nothing strips the extension, so ...\MovedOriginals\front.jpg
            ' is tried as front(1).jpg, then front(2).jpg, until a free name is found.
            newloc = Path.ChangeExtension(firstloc, Nothing) & "(" & taken & ")" & Path.GetExtension(firstloc)
         End While
         ' If the move throws, for example because the source is gone or the MovedOriginals folder
         ' could not be made, the exception leaves this method, while files moved and queued
         ' before it stay that way.
         File.Move(upload.LocalAddress, newloc)
         upload.LocalAddress = newloc
         uploads.Enqueue(upload)
         index = index + 1
      Next
      Dim newnonPrimaryPhotoset = New List(Of String)

      'Note the below pattern of code
      'Only photos in the photo list (containing only the selected items) are to be uploaded to the primary photo image list
      ' Reason`: The primary photo  list determines which photos will be visible By default on the created listing.
      'the DEFAULT image list determines which photos load If the default view each photo option is selected in the ebayproperties for that listing
      For Each photo In Photos
         ' Filtering through translator keeps only photos that were in this call's sets, listed in
         ' Photos order.
         If translator.ContainsKey(photo) Then
            newPrimaryPhotoset.Add(translator(photo))
         End If
      Next
      For Each nonprimaryphoto In nonPrimaryPhotos
         If translator.ContainsKey(nonprimaryphoto) Then
            newnonPrimaryPhotoset.Add(translator(nonprimaryphoto))
         End If
      Next

      ' The three writes run before the uploads finish, so the files record remote addresses that
      ' the worker may still be filling.
      WriteProperties()

      Writeimages(newPrimaryPhotoset.ToArray, newnonPrimaryPhotoset.ToArray)

      WriteSpecifics()

      ' If the worker is already busy, it is not restarted. Its loop checks the shared queue on
      ' every pass, and what its loop leaves in the queue as it ends is uploaded by the run that
      ' BackgroundWorker1_RunWorkerCompleted starts.
      If BackgroundWorker1.IsBusy <> True Then
         ' RunWorkerAsync throws if the worker is busy, hence the IsBusy check.
         BackgroundWorker1.RunWorkerAsync()
      End If
      Photos.Clear()
      newPrimaryPhotoset.Clear()

   End Sub


   ''' <summary>
   ''' Normalises slashes and returns the file's path inside a MovedOriginals folder next to it,
   ''' creating that folder if needed: "C:/pics/a.jpg" gives "C:\pics\MovedOriginals\a.jpg".
   ''' </summary>
   Private Function GetMovedAddress(address As String) As String
      address = address.Replace("/", "\")

      ' For a bare file name with no separator, LastIndexOf gives -1, so the result is the
      ' relative path MovedOriginals\name.
      Dim path As String = address.Substring(0, address.LastIndexOf("\") + 1) & "MovedOriginals"
      ' Failures while checking or creating the folder are caught here. A folder that still does
      ' not exist then shows up as File.Move failing in the caller.
      Try
         If Directory.Exists(address.Substring(0, address.LastIndexOf("\")) & "MovedOriginals") = False Then

            Directory.CreateDirectory(address.Substring(0, address.LastIndexOf("\") + 1) & "MovedOriginals")
         End If
      Catch
      End Try

      Return path & "\" & address.Substring(address.LastIndexOf("\") + 1)
   End Function


   ''' <summary>
   ''' Runs on a worker thread, taking queued uploads one at a time until it finds the queue empty,
   ''' while the UI thread may still be adding to it.
   ''' </summary>
   Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork
      Dim upload As UploadyThing
      While uploads.Count > 0
         Try


            ' A new WebClient is created for each file and released after it, so one failed
            ' transfer leaves nothing behind for the next.
            Using Webby = New WebClient
               Webby.Credentials = New NetworkCredential("FTP_USER_PLACEHOLDER", "FTP_PASSWORD_PLACEHOLDER")
               ' The item is taken inside the Using, so its progress messages and any failure
               ' message refer to this item.
               uploads.TryDequeue(upload)
               ' ReportProgress passes the text as UserState with a percentage of 0, so the
               ' progress handler gets the message rather than a percentage.
               BackgroundWorker1.ReportProgress(0, "Uploading" & upload.LocalAddress)
               Webby.UploadFile(upload.FTPAddress, upload.LocalAddress)
               BackgroundWorker1.ReportProgress(0, upload.LocalAddress & " upload complete.")
            End Using


         Catch ex As Exception
            ' A failed file is reported and not put back in the queue, and the loop moves on to
            ' the next item.
            MsgBox("Upload of " & upload.LocalAddress & " failed.")
         End Try


      End While
   End Sub

   ''' <summary>
   ''' Raised when DoWork returns.
   ''' </summary>
   Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
      ' Photos queued after the loop last found the queue empty, while the worker still counted as
      ' busy, are uploaded by a new run.
      If uploads.Count > 0 Then
         BackgroundWorker1.RunWorkerAsync()
      End If
   End Sub


   ''' <summary>
   ''' When RadioButton1 is checked, a new properties file on the Desktop is named from the current
   ''' date and time, with slashes and colons changed to hyphens so the name is a valid file name.
   ''' Otherwise the existing SellerCloudPropertiesFilePath is kept. All three writers append, so
   ''' reusing a file adds another header row after its earlier content.
   ''' </summary>
   Sub InitializeFiles()
      If RadioButton1.Checked = True Then
         SellerCloudPropertiesFilePath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\SellerCloud\Properties\" & Now.ToShortDateString.Replace("/", "-") & "-" & Now.ToLongTimeString.Replace(":", "-") & ".txt"
      End If
      'the list below accurately reflects the SellerCloud dumpfile

      PropertiesWriter = New StreamWriter(SellerCloudPropertiesFilePath, True)
      ' The properties header is joined with the separator field, while the specifics and images
      ' headers below use fixed commas. The column order written here sets the layout of the
      ' properties file.
      PropertiesWriter.WriteLine("ProductId" & separator & "ProductMasterSku" & separator & "ProductName" & separator & "LongDescription" & separator & "CustomTitle" & separator _
                                 & "MetaTitle" & separator & "MetaKeywords" & separator & "SitePrice" & separator _
                                 & "WebEnabled" & separator & "WebsiteCategoryIdList" & separator & "WebSitePriceUseDefault" & separator & "eBayEnabled" & separator & "BuyItNowPrice" & separator & "StartPrice" & separator & "DescriptionTemplateId" & separator _
                                 & "TopTitle" & separator & "ProductDescription" & separator & "eBayCategory1" & separator & "StoreCategory1" & separator & "EBayItemCondition" & separator & "EBayItemConditionDescription" & separator & "eBaySellerProfileID_Payment" & separator & "eBaySellerProfileID_Returns" & separator & _
                                 "eBaySellerProfileID_Shipping" & separator & "EnableBestOffer" & separator & "eBaySellingCity" & separator & "eBaySellingState" & separator & "eBaySellingZipCode" & separator & "eBayEnableStrikeThroughPrices" & separator & "ReverbAcceptOffers" & separator & "ReverbRootCategoryID" & separator & "ReverbSubCategoryID1" & separator & "ReverbSubCategoryID2" & separator & "ReverbCondition" & separator & _
                                  "ReverbDescriptionTemplateId" & separator & "ReverbEnabled" & separator & "ReverbMake" & separator & "ReverbModel" & separator & "ReverbPrice" & separator & "ReverbTitle" & separator & "ReverbUseDefaultTitle" & separator & "ReverbShippingProfileID" & separator & "ReverbFinish" & separator & "Length" & separator & "Width" & separator & "Height" & separator & "WeightLbs" & separator & "WeightOz" & separator & "ShippingHeight" & separator & "ShippingLength" & separator & "ShippingWidth" & separator & "PackageWeightLbs" & separator & "PackageWeightOz" & separator & "ReverbPriceUseDefault" & separator & "ReverbPublish")
      ' The specifics and images files always use their existing paths. Only the properties path
      ' can change above.
      SpecificsWriter = New StreamWriter(SellerCloudSpecificsFilePath, True)
      SpecificsWriter.WriteLine("ProductId,SpecificName,SpecificValue,SpecificType,Action")
      ImagesWriter = New StreamWriter(SellerCloudImagesFilePath, True)
      ImagesWriter.WriteLine("ProductID,ImageID,ImageURL,IsDefault,IsMainDescriptionImage,IsSupplementImage,SupplementImageOrder,IsOtherImage,IsSwatchImage,Caption,ImageSource,IsWarehouseImage,_ACTION_")

   End Sub
   ''' <summary>
   ''' The result is built by assigning to the function name. When chkMAP is unchecked, 261183001959
   ''' is added after the category's own ID, so "Tubas" gives "136181827,261183001959". Several
   ''' categories share one ID, for example all the clarinet kinds.
   ''' </summary>
   Function CreateWebsiteCategories(chosenfield As String) As String
      Dim val = chkMAP.Checked
      Select Case chosenfield
         Case "A Clarinets"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Alto Clarinets / Basset Horns"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Alto Horns"
            CreateWebsiteCategories = "263643398247"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Alto Saxophones"
            CreateWebsiteCategories = "11835834397"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Baritone Horns"
            CreateWebsiteCategories = "263643398247"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Bass Clarinets"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Bass Trombones"
            CreateWebsiteCategories = "136172483"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Bassoons"
            CreateWebsiteCategories = "135055043"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Bb Clarinets"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Bb Trumpets"
            CreateWebsiteCategories = "136169731"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "C Flutes"
            CreateWebsiteCategories = "260450615399"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "C Trumpets"
            CreateWebsiteCategories = "136169731"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Contra Alto / Bass Clarinets"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Cornets"
            CreateWebsiteCategories = "136169731"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Double French Horns"
            CreateWebsiteCategories = "136173507"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Double Horns"
            CreateWebsiteCategories = "136173507"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         ' Drums has no ID of its own. With chkMAP checked nothing is assigned, so the result is
         ' Nothing.
         Case "Drums"
            If val = False Then
               CreateWebsiteCategories = "261183001959"
            End If
         Case "Eb Clarinets"
            CreateWebsiteCategories = "260469522535"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "English Horns"
            CreateWebsiteCategories = "135054147"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Euphoniums"
            CreateWebsiteCategories = "263643398247"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Flugelhorns"
            CreateWebsiteCategories = "136169731"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Harmony Flutes"
            CreateWebsiteCategories = "260450615399"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Harmony Trumpets"
            CreateWebsiteCategories = "136169731"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Marching Brass"
            ' Like Drums, Marching Brass gets only the shared ID, and only when chkMAP is
            ' unchecked.
            If val = False Then
               CreateWebsiteCategories = "261183001959"
            End If
         Case "Oboes"
            CreateWebsiteCategories = "135054147"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Piccolos"
            CreateWebsiteCategories = "260450615399"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Sarrusophones"
            CreateWebsiteCategories = "11835834397"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Single French Horns"
            CreateWebsiteCategories = "136173507"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Sousaphones"
            CreateWebsiteCategories = "136181827"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Tenor Horns"
            CreateWebsiteCategories = "263643398247"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Tenor Saxophones"
            CreateWebsiteCategories = "11835834397"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Tenor Trombones"
            CreateWebsiteCategories = "136172483"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Triple French Horns"
            CreateWebsiteCategories = "136173507"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Tubas"
            CreateWebsiteCategories = "136181827"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If
         Case "Violins"
            CreateWebsiteCategories = "81424482407"
            If val = False Then
               CreateWebsiteCategories = CreateWebsiteCategories & "," & "261183001959"
            End If


         ' Any unlisted category is handled like Drums: the shared ID alone when chkMAP is
         ' unchecked, and Nothing otherwise.
         Case Else
            If val = False Then
               CreateWebsiteCategories = "261183001959"
            End If
      End Select
      ' With RadioButton1 unchecked the list is wrapped in double quotes, so
      ' "136181827,261183001959" stays one quoted field. A result of Nothing becomes just the two
      ' quote characters.
      If RadioButton1.Checked = False Then
         CreateWebsiteCategories = """" & CreateWebsiteCategories & """"
      End If

   End Function

End Class
