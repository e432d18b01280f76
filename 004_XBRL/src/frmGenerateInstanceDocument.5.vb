Imports System.Xml
Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Imports System.IO

Imports FarPoint.Win.Spread
Imports FarPoint.Win


Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

#Region "Create Context Reference"

    Private Sub CreateContextReferenceCYPY(ByVal strType As String, ByVal strForYear As String, ByRef textWriter As XmlTextWriter)

        Dim drC As DataRow

        'Instant Context References

        'Opening Balance
        If strType = "I" And strForYear = Microsoft.VisualBasic.Right(strPreviousYear, 4) Then
            ' The row goes into dtContextReference in the same step as the XML, so a later call
            ' for the same type and year finds it and skips the whole block.
            If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "'").Length = 0 Then
                drC = dtContextReference.NewRow
                drC("CompanyID") = intCompanyID
                drC("ContextReference") = "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                ' The FY column is set to strFY in every block, including the previous-year ones.
                drC("FY") = strFY
                dtContextReference.Rows.Add(drC)

                textWriter.WriteStartElement("xbrli:context") ' context

                ' With strPreviousYear ending in 2023 the id is I2023, the same id
                ' CreateContextReferencePYInstance checks for.
                textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)) ' contextid

                textWriter.WriteStartElement("xbrli:entity") 'entity
                textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
                ' The identifier text is the corporate ID box on frmCompanyIndex as typed; an
                ' empty box gives an empty identifier.
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement() 'identifier

                textWriter.WriteEndElement() 'entity

                textWriter.WriteStartElement("xbrli:period", "") 'period
                ' The opening balance of the current year is the previous year's end date. CDate
                ' reads the masked text and it is written in yyyy-MM-dd form, so text CDate cannot
                ' read raises an exception with the context element still open.
                textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement() 'period

                textWriter.WriteEndElement() 'context

            End If
        End If

        'Closing Balance
        If strType = "I" And strForYear = Microsoft.VisualBasic.Right(strFY, 4) Then
            If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length = 0 Then
                drC = dtContextReference.NewRow
                drC("CompanyID") = intCompanyID
                drC("ContextReference") = "I" & Microsoft.VisualBasic.Right(strFY, 4)
                drC("FY") = strFY
                dtContextReference.Rows.Add(drC)

                textWriter.WriteStartElement("xbrli:context") ' context

                textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strFY, 4)) ' contextid

                textWriter.WriteStartElement("xbrli:entity") 'entity
                textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement() 'identifier

                textWriter.WriteEndElement() 'entity

                textWriter.WriteStartElement("xbrli:period", "") 'period
                textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement() 'period

                textWriter.WriteEndElement() 'context

            End If
        End If

        'Duration Context References

        'Previous Year
        If strType = "D" And strForYear = Microsoft.VisualBasic.Right(strPreviousYear, 4) Then
            ' Duration over the whole previous year, bounded by the previous-year start and end
            ' dates.
            If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "'").Length = 0 Then
                drC = dtContextReference.NewRow
                drC("CompanyID") = intCompanyID
                drC("ContextReference") = "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)
                drC("FY") = strFY
                dtContextReference.Rows.Add(drC)

                textWriter.WriteStartElement("xbrli:context") ' context

                textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)) ' contextid

                textWriter.WriteStartElement("xbrli:entity") 'entity
                textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement() 'identifier

                textWriter.WriteEndElement() 'entity


                textWriter.WriteStartElement("xbrli:period", "") 'period
                textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDatePY.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement() 'period

                textWriter.WriteEndElement() 'context


            End If
        End If

        'For Current Year
        If strType = "D" And strForYear = Microsoft.VisualBasic.Right(strFY, 4) Then
            ' Duration over the current year. Plain contexts use this bare D-year id, while
            ' CreateContextReferenceDuration adds a dash and member suffix, so the two kinds never
            ' share an id.
            If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length = 0 Then
                drC = dtContextReference.NewRow
                drC("CompanyID") = intCompanyID
                drC("ContextReference") = "D" & Microsoft.VisualBasic.Right(strFY, 4)
                drC("FY") = strFY
                dtContextReference.Rows.Add(drC)

                textWriter.WriteStartElement("xbrli:context") ' context

                textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strFY, 4)) ' contextid

                textWriter.WriteStartElement("xbrli:entity") 'entity


                textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement() 'identifier

                textWriter.WriteEndElement() 'entity


                textWriter.WriteStartElement("xbrli:period", "") 'period
                textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDate.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement() 'period


                textWriter.WriteEndElement() 'context


            End If
        End If

        'Previous Year

        'Opening Balance
        If strType = "I" And strForYear = (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString Then
            ' The year is computed numerically as Val of the last four characters of
            ' strPreviousYear minus one, so a previous year ending in 2023 needs strForYear 2022
            ' and gives id I2022. Val returns 0 for non-numeric text, which would give I-1.
            If dtContextReference.Select("ContextReference='" & "I" & (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString & "'").Length = 0 Then
                drC = dtContextReference.NewRow
                drC("CompanyID") = intCompanyID
                drC("ContextReference") = "I" & (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString
                drC("FY") = strFY
                dtContextReference.Rows.Add(drC)

                textWriter.WriteStartElement("xbrli:context") ' context

                textWriter.WriteAttributeString("id", "I" & (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString) ' contextid

                textWriter.WriteStartElement("xbrli:entity") 'entity
                textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
                textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
                textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
                textWriter.WriteEndElement() 'identifier

                textWriter.WriteEndElement() 'entity

                textWriter.WriteStartElement("xbrli:period", "") 'period
                ' The instant is the day before the previous-year start, found with AddDays(-1)
                ' rather than read from a stored date.
                textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskStartDatePY.Text).AddDays(-1).ToString("yyyy-MM-dd"))
                textWriter.WriteEndElement() 'period

                textWriter.WriteEndElement() 'context

            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes one dimensional duration context for the current year and hands its suffix back
    ''' through strInstanceDurationName for the caller to use. strMemberName and strRowNumber
    ''' together name the context, and strAxis1 names the typed dimension. strPrefix is not read
    ''' here.
    ''' </summary>
    Private Sub CreateContextReferenceDuration(ByRef strInstanceDurationName As String, ByRef textWriter As XmlTextWriter, ByVal strMemberName As String, ByVal strPrefix As String, Optional ByVal strAxis1 As String = "", Optional ByVal strRowNumber As String = "")


        ' The axis must exist in dtTaxonomy with a non-empty Prefix, because the prefix forms the
        ' dimension name written in the scenario. The message box shows the axis name, and an
        ' axis missing from dtTaxonomy then returns without writing a context.
        If strAxis1 <> "" Then
            If dtTaxonomy.Select("ElementName='" & strAxis1 & "'").Length = 0 Then
                MsgBox(strAxis1)
                ' The name is still returned on this early exit, so the caller gets a suffix even
                ' though no context was written for it.
                strInstanceDurationName = strMemberName & strRowNumber
                Exit Sub
            End If

            ' An empty prefix only shows the message; the code goes on and writes the dimension
            ' attribute with that empty prefix before the colon.
            If dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() = "" Then
                MsgBox(strAxis1)
            End If
        End If

        strInstanceDurationName = strMemberName & strRowNumber

        ' Example: strFY ending in 2024, member Revenue and row 3 give the id D2024-Revenue3. The
        ' lookup keeps a second context with that id from being written.
        If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName & "'").Length = 0 Then
            Dim drC As DataRow
            drC = dtContextReference.NewRow
            drC("CompanyID") = intCompanyID
            drC("ContextReference") = "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName
            drC("FY") = strFY
            dtContextReference.Rows.Add(drC)

            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strFY, 4) & "-" & strInstanceDurationName) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "")
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN")
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            ' The period always spans the current year; there is no previous-year form of the
            ' dimensional context here.
            textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDate.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteStartElement("xbrli:scenario") 'scenario
            ' The scenario holds one typed member whose dimension is the axis qualified by its
            ' taxonomy prefix, written as prefix, colon, axis name.
            textWriter.WriteStartElement("xbrldi:typedMember" + "", "") 'typedMember
            textWriter.WriteAttributeString("dimension", dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() + ":" + strAxis1)

            ' When GetDomainForAxis returns a name, the row value is wrapped in an element named
            ' by the axis prefix and that domain. Otherwise the value sits directly inside
            ' typedMember. GetDomainForAxis is called again for the closing test, so both calls
            ' must give the same answer for the elements to balance.
            If GetDomainForAxis(strAxis1) <> "" And strAxis1 <> "" Then
                textWriter.WriteStartElement(dtTaxonomy.Select("ElementName='" & strAxis1 & "'")(0)("Prefix").ToString() + ":" + GetDomainForAxis(strAxis1), "")
            End If

            ' The typed member value is SrNo_ followed by the row number, so row 3 gives SrNo_3
            ' and an empty row number gives SrNo_ alone.
            textWriter.WriteString("SrNo_" & strRowNumber)

            If GetDomainForAxis(strAxis1) <> "" And strAxis1 <> "" Then
                'Member End
                textWriter.WriteEndElement()
            End If

            textWriter.WriteEndElement() 'typedMember
            textWriter.WriteEndElement() 'scenario
            ' Entity, period and scenario are written in that order inside the context, the order
            ' an XBRL context takes.
            textWriter.WriteEndElement() 'context

        End If

    End Sub

    Private Sub CreateContextReferencePYInstance(ByRef textWriter As XmlTextWriter)

        'Closing Balance
        If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strPreviousYear, 4)) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteEndElement() 'context

        End If


    End Sub

    Private Sub CreateContextReferenceCYInstance(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='" & "I" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "I" & Microsoft.VisualBasic.Right(strFY, 4)) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteEndElement() 'context

        End If

    End Sub

    ''' <summary>
    ''' Previous-year duration context spanning mskStartDatePY to mskEndDatePY; it checks for the D
    ''' id but does not record it.
    ''' </summary>
    Private Sub CreateContextReferencePYDuration(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4) & "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strPreviousYear, 4)) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDatePY.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDatePY.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteEndElement() 'context

        End If


    End Sub

    ''' <summary>
    ''' Current-year duration context over mskStartDate to mskEndDate, id D plus the last four
    ''' characters of strFY, checked but not recorded.
    ''' </summary>
    Private Sub CreateContextReferenceCYDuration(ByRef textWriter As XmlTextWriter)

        If dtContextReference.Select("ContextReference='" & "D" & Microsoft.VisualBasic.Right(strFY, 4) & "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "D" & Microsoft.VisualBasic.Right(strFY, 4)) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            textWriter.WriteElementString("xbrli:startDate", CDate(frmCompanyIndex.mskStartDate.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteElementString("xbrli:endDate", CDate(frmCompanyIndex.mskEndDate.Text).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteEndElement() 'context

        End If


    End Sub

    Private Sub CreateContextReferencePYofPYInstance(ByRef textWriter As XmlTextWriter)

        'Closing Balance
        If dtContextReference.Select("ContextReference='" & "I" & (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString & "'").Length = 0 Then
            textWriter.WriteStartElement("xbrli:context") ' context

            textWriter.WriteAttributeString("id", "I" & (Microsoft.VisualBasic.Val(Microsoft.VisualBasic.Right(strPreviousYear, 4)) - 1).ToString) ' contextid

            textWriter.WriteStartElement("xbrli:entity") 'entity
            textWriter.WriteStartElement("xbrli:identifier", "") 'identifier
            textWriter.WriteAttributeString("scheme", "http://www.mca.gov.in/CIN") 'scheme
            textWriter.WriteString(frmCompanyIndex.txtCorporateID.Text)
            textWriter.WriteEndElement() 'identifier

            textWriter.WriteEndElement() 'entity

            textWriter.WriteStartElement("xbrli:period", "") 'period
            ' Dated the day before the previous-year start, the same instant the opening-balance
            ' block in CreateContextReferenceCYPY writes, so both methods produce the same context
            ' for this id.
            textWriter.WriteElementString("xbrli:instant", CDate(frmCompanyIndex.mskStartDatePY.Text).AddDays(-1).ToString("yyyy-MM-dd"))
            textWriter.WriteEndElement() 'period

            textWriter.WriteEndElement() 'context

        End If

    End Sub

#End Region

End Class
