Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>Dental chart types, their teeth and the items of each tooth (tables of db/schema.sql).</summary>
    Public Class DentalOrderingBLL
        Public Function GetDentalTypes() As DataTable
            Return Db.Query("SELECT pdc_code, pdc_desc FROM dental_chart_type ORDER BY pdc_code")
        End Function

        Public Function GetDentalFileName(ByVal typeCode As String) As DataTable
            Return Db.Query("SELECT pdc_imagename FROM dental_chart_type WHERE pdc_code = @p0", typeCode)
        End Function

        Public Function UploadDentalImage(ByVal dto As DentalOrderingDto) As Boolean
            Return Db.Execute("UPDATE dental_chart_type SET pdc_imagename = @p0 WHERE pdc_code = @p1", dto.FileName, dto.RadType) > 0
        End Function

        ''' <summary>Teeth of a chart type whose name starts with toothName; inactive ones too when allStatus is "Y".</summary>
        Public Function GetToothName(ByVal typeCode As String, ByVal toothName As String, ByVal allStatus As String) As DataTable
            Return Db.Query("SELECT pd_code, pdc_desc, pdc_alias, pdc_status FROM dental_tooth WHERE pdc_code = @p0 " &
                            "AND pdc_desc LIKE @p1 || '%' AND (@p2 = 'Y' OR pdc_status = 'Y') ORDER BY pd_code", typeCode, toothName, allStatus)
        End Function

        ''' <summary>Stores a new tooth when PDCode is empty, else updates that tooth. The page passes name and number quoted for SQL ('' for ').</summary>
        Public Function InsertDentalOrders(ByVal dto As DentalOrderingDto) As Boolean
            Dim name As String = dto.Description.Replace("''", "'"), number As String = dto.Shortname.Replace("''", "'")
            If dto.PDCode = "" Then
                Return Db.Execute("INSERT INTO dental_tooth (pdc_desc, pdc_alias, pdc_status, coordsmst, pdc_code, updated_by) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                  name, number, dto.Status, dto.Coords, dto.RadType, dto.User) > 0
            End If
            Return Db.Execute("UPDATE dental_tooth SET pdc_desc = @p0, pdc_alias = @p1, pdc_status = @p2, coordsmst = @p3, pdc_code = @p4, updated_by = @p5 WHERE pd_code::text = @p6",
                              name, number, dto.Status, dto.Coords, dto.RadType, dto.User, dto.PDCode) > 0
        End Function

        Public Function GetToothMastCordinates(ByVal toothCode As String) As DataTable
            Return Db.Query("SELECT coordsmst FROM dental_tooth WHERE pd_code::text = @p0", toothCode)
        End Function

        Public Function GetItemDetailsById(ByVal toothCode As String) As DataTable
            Return Db.Query("SELECT pd_slno, pd_code, item, itemalias, status, coords FROM dental_item WHERE pd_code::text = @p0 ORDER BY pd_slno", toothCode)
        End Function

        ''' <summary>Stores a new item of the tooth when ToothSlno is 0 and sets ToothSlno to its number, else updates that item.
        ''' The page passes item and alias quoted for SQL ('' for ').</summary>
        Public Function InsertDentalItems(ByVal dto As DentalOrderingDto) As Boolean
            Dim item As String = dto.ItemDesc.Replace("''", "'"), itemAlias As String = dto.ItemAlias.Replace("''", "'")
            If dto.ToothSlno = 0 Then
                dto.ToothSlno = Db.Query("INSERT INTO dental_item (pd_code, item, itemalias, status, coords, updated_by) VALUES (CAST(@p0 AS integer), @p1, @p2, @p3, @p4, @p5) RETURNING pd_slno",
                                         dto.PDCode, item, itemAlias, dto.ItemStatus, dto.ItemCoords, dto.User).Rows(0)(0)
                Return True
            End If
            Return Db.Execute("UPDATE dental_item SET pd_code = CAST(@p0 AS integer), item = @p1, itemalias = @p2, status = @p3, coords = @p4, updated_by = @p5 WHERE pd_slno = @p6",
                              dto.PDCode, item, itemAlias, dto.ItemStatus, dto.ItemCoords, dto.User, dto.ToothSlno) > 0
        End Function

        Public Function RemoveDentalItems(ByVal itemSlno As Integer) As Boolean
            Return Db.Execute("DELETE FROM dental_item WHERE pd_slno = @p0", itemSlno) > 0
        End Function
    End Class
End Namespace
