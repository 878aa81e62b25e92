''' <summary>The jobs of the Dental Ordering Master, driven over HTTP against the running site.</summary>
Public Class PageTests
    ''' <summary>
    ''' Each call appends eight hex digits of a new GUID, for example "Molar" becomes
    ''' "Molar3f2a9c1b". Tests can then find their own rows by name in the shared database and rerun
    ''' without clashing with earlier runs.
    ''' </summary>
    Private Shared Function NewName(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>Saves a new tooth of the Adult chart from the page and returns its code.</summary>
    Private Shared Function SaveTooth(ByVal b As Browser, ByVal name As String, ByVal no As String, ByVal coords As String, Optional ByVal status As String = "Y") As String
        ' The tooth is tied to the Adult chart through opnDentType AD. The other fields,
        ' hdnToothDesc among them, are posted as the page currently holds them.
        b.PostBack("btnRadDetSave", "txtToothDesc", name, "txtToothNo", no, "txtCoords", coords, "optRadStatus", status, "opnDentType", "AD")
        ' The code is read back by the name, which NewName makes unique. If the save stored
        ' nothing, Rows(0) throws and the test fails here.
        Return Browser.Query("SELECT pd_code FROM dental_tooth WHERE pdc_desc = @p0", name).Rows(0)(0).ToString()
    End Function

    ''' <summary>Saves a tooth with the items Crown and Root and loads it into the page; returns its code.</summary>
    Private Shared Function LoadToothWithItems(ByVal b As Browser, ByVal no As String) As String
        Dim code As String = SaveTooth(b, NewName("Molar"), no, "1,1,9,9")
        ' The two items are inserted directly into the database, and @p0 feeds both rows. Their
        ' coords come after the tooth's in the order the page later joins them.
        Browser.Query("INSERT INTO dental_item (pd_code, item, itemalias, status, coords) VALUES (@p0, 'Crown', 'al', 'Y', '2,2,3,3'), (@p0, 'Root', 'al', 'Y', '4,4,5,5')", Integer.Parse(code))
        ' A btnDummy postback carrying the tooth code in hdnToothDesc makes the page load that
        ' tooth and its item grid.
        b.PostBack("btnDummy", "hdnToothDesc", code)
        Return code
    End Function

    ''' <summary>The name prefix of the item grid's entry row (its footer).</summary>
    Private Shared Function Footer(ByVal b As Browser) As String
        ' Footer fields are named like RptrDentDetailsEntry$ctl03$txtItemDetails, and the captured
        ' prefix is RptrDentDetailsEntry$ctl03$. The ctl number shifts with the row count, so it
        ' is read from the current page each time.
        Return Regex.Match(b.Html, "name=""(RptrDentDetailsEntry\$ctl\d+\$)txtItemDetails""").Groups(1).Value
    End Function

    <Fact>
    Public Sub OpenListsChartTypesAndShowsThePictureOfTheSelectedOne()
        Dim b As New Browser()
        ' The first GET selects Adult and shows its picture. With no tooth loaded, the item table
        ' is absent.
        Assert.Contains("<option selected=""selected"" value=""AD"">Adult</option>", b.Html)
        Assert.Contains("<option value=""CH"">Child</option>", b.Html)
        Assert.Contains("<img src=""../Images\DentalImg\AdultChart.png"" id=""ImgRadimage""", b.Html)
        Assert.DoesNotContain("tblDentItems", b.Html)
    End Sub

    <Fact>
    Public Sub SwitchingTheChartTypeShowsItsPictureAndClearsTheFields()
        Dim b As New Browser()
        ' The tooth name and number are sent along with the switch to prove that the switch clears
        ' them.
        b.PostBack("btnChangeImg", "opnDentType", "CH", "txtToothDesc", "Molar", "txtToothNo", "8")
        ' The expected picture is read from the database instead of being fixed, because the
        ' upload test stores a new picture name for CH.
        Dim picture As String = Browser.Query("SELECT pdc_imagename FROM dental_chart_type WHERE pdc_code = 'CH'").Rows(0)(0).ToString()
        Assert.Contains("<img src=""../Images\DentalImg\" & picture & """ id=""ImgRadimage""", b.Html)
        Assert.Equal("CH", b.Value("opnDentType"))
        Assert.Equal("", b.Value("txtToothDesc"))
        Assert.Equal("", b.Value("txtToothNo"))
        Assert.Contains("LoadImagePath();", b.Html)
    End Sub

    <Fact>
    Public Sub UploadingAPictureSendsItByFtpAndStoresItForTheType()
        Dim b As New Browser()
        ' A .txt file is rejected first. A real PNG is then sent under a fresh name, so its stored
        ' name and files belong to this run.
        b.PostBackFile("btAdd", "notes.txt", Text.Encoding.ASCII.GetBytes("text"), "opnDentType", "CH")
        Assert.Contains("ShowError('Warning','Uploaded file type is not allowed')", b.Html)
        Dim name As String = NewName("chart") & ".png"
        Dim png As Byte() = File.ReadAllBytes(Browser.SiteDir & "/Images/DentalImg/ChildChart.png")
        b.PostBackFile("btAdd", name, png, "opnDentType", "CH")
        Assert.Contains("ShowError('Info','Image Updated')", b.Html)
        Assert.Contains("<img src=""../Images\DentalImg\" & name & """ id=""ImgRadimage""", b.Html)
        ' The test expects the uploaded bytes unchanged in both Documents/Temp and
        ' Images/DentalImg.
        Assert.Equal(png, File.ReadAllBytes(Browser.SiteDir & "/Documents/Temp/" & name))
        Assert.Equal(png, File.ReadAllBytes(Browser.SiteDir & "/Images/DentalImg/" & name))
        Assert.Equal(name, Browser.Query("SELECT pdc_imagename FROM dental_chart_type WHERE pdc_code = 'CH'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub GetImageMapReturnsTheMapOfTheMarkedPolygon()
        ' GetImageMap is called as a page method with JSON. The polygon's coords must come back
        ' unchanged in a poly area of map1.
        Dim json As String = New Browser().Post(Browser.PagePath & "/GetImageMap", "{""paramData"":{""Coords"":""10,20,30,40,50,60""}}")
        Assert.Contains("<map name='map1'>", json)
        Assert.Contains("shape='poly'", json)
        Assert.Contains("coords='10,20,30,40,50,60'", json)
    End Sub

    <Fact>
    Public Sub SavingAToothWarnsOfMissingFieldsThenStoresOrUpdatesIt()
        Dim b As New Browser()
        ' The three warnings come in order: name first, then number, then position. Each post
        ' leaves exactly one of those fields empty.
        b.PostBack("btnRadDetSave", "txtToothNo", "1", "txtCoords", "1,2")
        Assert.Contains("ShowError('Warning','Please enter tooth name')", b.Html)
        b.PostBack("btnRadDetSave", "txtToothDesc", "Incisor", "txtToothNo", "", "txtCoords", "1,2")
        Assert.Contains("ShowError('Warning','Please enter tooth number')", b.Html)
        b.PostBack("btnRadDetSave", "txtToothDesc", "Incisor", "txtToothNo", "1", "txtCoords", "")
        Assert.Contains("ShowError('Warning','Please mark position')", b.Html)
        Dim name As String = NewName("Incisor")
        Dim code As String = SaveTooth(b, name, "11", "1,2,3,4,5,6", "N")
        Dim row As DataRow = Browser.Query("SELECT * FROM dental_tooth WHERE pd_code = @p0", Integer.Parse(code)).Rows(0)
        ' updated_by is TESTER, the user code that Browser's sign-in put in the session.
        Assert.Equal({"11", "N", "1,2,3,4,5,6", "AD", "TESTER"}, {row("pdc_alias"), row("pdc_status"), row("coordsmst"), row("pdc_code"), row("updated_by")})
        Assert.Equal("", b.Value("txtToothDesc"))
        ' Posting the saved code in hdnToothDesc turns the save into an update. The LIKE on name
        ' then has to match exactly one row, which shows that no second tooth was inserted.
        b.PostBack("btnRadDetSave", "hdnToothDesc", code, "txtToothDesc", name & "x", "txtToothNo", "12", "txtCoords", "7,8,9,10", "opnDentType", "AD")
        Dim rows As DataTable = Browser.Query("SELECT pdc_desc, pdc_alias, coordsmst FROM dental_tooth WHERE pdc_desc LIKE @p0", name & "%")
        Assert.Equal({name & "x", "12", "7,8,9,10"}, rows.Rows.Cast(Of DataRow).Single().ItemArray)
    End Sub

    <Fact>
    Public Sub ViewListsActiveAndInactiveTeethOfTheType()
        Dim b As New Browser()
        Dim active As String = NewName("Canine"), inactive As String = NewName("Premolar")
        SaveTooth(b, active, "13", "1,1,2,2")
        SaveTooth(b, inactive, "14", "3,3,4,4", "N")
        b.PostBack("btnView", "opnDentType", "AD")
        ' The regex ties the name, the number and the Active or Inactive label to the same row of
        ' the view table.
        Assert.Matches(active & "\s*<input[^>]*>\s*</td>\s*<td[^>]*>\s*13\s*<input[^>]*>\s*</td>\s*<td>\s*<div[^>]*>\s*Active\b", b.Html)
        Assert.Matches(inactive & "\s*<input[^>]*>\s*</td>\s*<td[^>]*>\s*14\s*<input[^>]*>\s*</td>\s*<td>\s*<div[^>]*>\s*Inactive\b", b.Html)
        Assert.Contains("$('#divView').show();", b.Html)
        ' An EM chart type with no teeth is created if it is missing, to reach the empty-list
        ' message. A new Browser starts a fresh session.
        Browser.Query("INSERT INTO dental_chart_type VALUES ('EM', 'Empty', NULL) ON CONFLICT DO NOTHING")
        b = New Browser()
        b.PostBack("btnView", "opnDentType", "EM")
        Assert.Contains("No Masters Found..!", b.Html)
    End Sub

    <Fact>
    Public Sub PickingAToothFromTheViewLoadsItIntoTheFields()
        Dim b As New Browser()
        ' The second name contains an apostrophe, to check how the page quotes names inside its
        ' scripts.
        For Each name As String In {NewName("Molar"), NewName("Child's molar")}
            Dim code As String = SaveTooth(b, name, "16", "5,5,6,6")
            b.PostBack("btnView", "opnDentType", "AD")
            ' The view row is found through its hidden hdnPdCOde holding the tooth code. The
            ' captured prefix then names that row's BtnEdit, which PostBack sends as an image
            ' button.
            Dim row As String = Regex.Match(b.Html, "name=""(rptView\$ctl\d+\$)hdnPdCOde"" id=""[^""]*"" type=""hidden"" value=""" & code & """").Groups(1).Value
            b.PostBack(row & "BtnEdit")
            Dim script As String = name.Replace("'", "\u0027")
            Assert.Contains("InsertToothName('" & script & "','" & code & "','16');", b.Html)
            Assert.Contains("$('#txtToothDesc').val('" & script & "');", b.Html)
            Assert.Equal(code, b.Value("hdnToothDesc"))
        Next
    End Sub

    <Fact>
    Public Sub LoadingAToothListsItsItemsAndCoordinates()
        Dim b As New Browser()
        LoadToothWithItems(b, "17")
        Assert.Matches("Crown\s*</td>[\s\S]*Root\s*</td>", b.Html)
        Assert.Equal("1,1,9,9", b.Value("hidMstCoords"))
        ' txtCoords holds the tooth's coords followed by each item's in grid order: 1,1,9,9, then
        ' Crown's 2,2,3,3, then Root's 4,4,5,5.
        Assert.Equal("1,1,9,9,2,2,3,3,4,4,5,5", b.Value("txtCoords"))
        Assert.Contains("LoadImagePath();", b.Html)
        ' A tooth code with no row leaves the coordinates blank and the item grid empty.
        b.PostBack("btnDummy", "hdnToothDesc", "999999")
        Assert.Equal("", b.Value("txtCoords"))
        Assert.DoesNotContain("TableData", b.Html)
    End Sub

    <Fact>
    Public Sub AddingAnItemWarnsOfMissingFieldsThenStoresIt()
        Dim b As New Browser()
        Dim code As String = SaveTooth(b, NewName("Molar"), "18", "1,1,2,2")
        b.PostBack("btnDummy", "hdnToothDesc", code)
        Dim f As String = Footer(b)
        ' The checks run in this order: position, then tooth, then item, then alias. Each post
        ' fills every field before the one being tested.
        b.PostBack(f & "imgAdd", "txtCoords", "", f & "txtItemDetails", "Crown", f & "txtItemAlias", "CR")
        Assert.Contains("ShowError('Warning','Please mark position')", b.Html)
        b.PostBack(f & "imgAdd", "txtCoords", "3,3", "hdnToothDesc", "", f & "txtItemDetails", "Crown", f & "txtItemAlias", "CR")
        Assert.Contains("ShowError('Warning','Please enter a valid tooth details')", b.Html)
        b.PostBack(f & "imgAdd", "txtCoords", "3,3", "hdnToothDesc", code, f & "txtItemDetails", "", f & "txtItemAlias", "CR")
        Assert.Contains("ShowError('Warning','Item cannot be blank ')", b.Html)
        b.PostBack(f & "imgAdd", "txtCoords", "3,3", "hdnToothDesc", code, f & "txtItemDetails", "Crown", f & "txtItemAlias", "")
        Assert.Contains("ShowError('Warning','Alias cannot be blank ')", b.Html)
        ' The alias contains an apostrophe and must be stored and shown exactly once, as typed.
        b.PostBack(f & "imgAdd", "txtCoords", "3,3", "hdnToothDesc", code, f & "txtItemDetails", "Crown", f & "txtItemAlias", "Child's", f & "optItemStatus", "N")
        Assert.Matches("Crown\s*</td>\s*<td[^>]*>\s*Child's\s*</td>\s*<td>\s*\s*Inactive", b.Html)
        Dim row As DataRow = Browser.Query("SELECT * FROM dental_item WHERE pd_code = @p0", Integer.Parse(code)).Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Crown", "Child's", "N", "3,3", "TESTER"}, {row("item"), row("itemalias"), row("status"), row("coords"), row("updated_by")})
    End Sub

    <Fact>
    Public Sub EditingAnItemUpdatesItInsteadOfAddingOne()
        Dim b As New Browser()
        Dim code As String = SaveTooth(b, NewName("Molar"), "19", "1,1,2,2")
        b.PostBack("btnDummy", "hdnToothDesc", code)
        Dim f As String = Footer(b)
        b.PostBack(f & "imgAdd", "txtCoords", "3,3", f & "txtItemDetails", "Crown", f & "txtItemAlias", "CR", f & "optItemStatus", "N")
        ' ctl01 names the item row just added. Clicking its BtnEdit loads that item back into the
        ' footer fields.
        b.PostBack("RptrDentDetailsEntry$ctl01$BtnEdit")
        f = Footer(b)
        Assert.Equal({"Crown", "N"}, {b.Value(f & "txtItemDetails"), b.Value(f & "optItemStatus")})
        ' Saving from the footer after an edit updates the item. The Single check below proves
        ' that no second row was inserted.
        b.PostBack(f & "imgAdd", f & "txtItemDetails", "Cusp", f & "optItemStatus", "Y", "txtCoords", "6,6")
        Assert.Equal({"Cusp", "Y"}, Browser.Query("SELECT item, status FROM dental_item WHERE pd_code = @p0", Integer.Parse(code)).Rows.Cast(Of DataRow).Single().ItemArray)
        Assert.Matches("Cusp\s*</td>", b.Html)
        Assert.DoesNotMatch("Crown\s*</td>", b.Html)
    End Sub

    <Fact>
    Public Sub AFailingSaveIsWrittenToTheSiteLogFile()
        Dim b As New Browser()
        ' The 300-character name is expected to make the save fail. The test then looks for the
        ' page's log line in the site's log file.
        b.PostBack("btnRadDetSave", "txtToothDesc", New String("x"c, 300), "txtToothNo", "22", "txtCoords", "1,1,2,2")
        Assert.Contains("Method : SaveDentalDetails , Exception: ", IO.File.ReadAllText(Browser.SiteDir & "/Log/ErrorLog.txt"))
    End Sub

    <Fact>
    Public Sub DeletingAnItemRemovesItAndHidesItsRow()
        Dim b As New Browser()
        Dim code As String = LoadToothWithItems(b, "20")
        ' BtnCancel on the first row deletes Crown, leaving only Root in both the database and the
        ' page.
        b.PostBack("RptrDentDetailsEntry$ctl01$BtnCancel")
        Assert.Equal({"Root"}, Browser.Query("SELECT item FROM dental_item WHERE pd_code = @p0", Integer.Parse(code)).Rows.Cast(Of DataRow).Select(Function(r) r(0)))
        Assert.DoesNotContain("Crown", b.Html)
        Assert.Contains("Root", b.Html)
    End Sub

    <Fact>
    Public Sub NewEmptiesTheItemGrid()
        Dim b As New Browser()
        LoadToothWithItems(b, "21")
        Assert.Contains("tblDentItems", b.Html)
        ' AddTooth starts a new tooth, and the item table of the loaded tooth disappears.
        b.PostBack("AddTooth")
        Assert.DoesNotContain("tblDentItems", b.Html)
    End Sub
End Class
