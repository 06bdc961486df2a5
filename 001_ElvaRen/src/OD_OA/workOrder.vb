' Carries a work order for XML exchange: identifying and descriptive strings, customer, billing
' and service address parts, land and district codes, contractor and electrician contacts,
' accounting and budget codes, dates, enumerated classifications, a list of stations and a
' background graphics object. XmlSerializer reads and writes every public property as a child
' element in declaration order; the class performs no validation, defaulting or cross-field
' checks. Each Long, Single, Date and enum member is paired with an XmlIgnore'd Specified flag
' that alone decides whether that member is written, while strings and object references are
' skipped when Nothing.
Namespace OD_OA

    ''' <summary>
    ''' The class attributes bind the type to the declared XML namespace, mark it for runtime
    ''' serialization and let debugging step over the many one-line accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")>  _
    Public Class workOrder
        Inherits mspObject

        ''' <summary>
        ''' Each string field maps to an element named after its property; a Nothing value is not
        ''' written, and an empty string writes an empty element.
        ''' </summary>
        Private woNumberField As String

        Private jobNumberField As String

        Private jobDescrField As String

        Private statusCodeField As String

        Private designCodeField As String

        ''' <summary>
        ''' Name parts are held as separate unformatted strings; no joining or trimming is done
        ''' here.
        ''' </summary>
        Private lastNameField As String

        Private firstNameField As String

        Private mNameField As String

        ''' <summary>
        ''' homeAc and homePhone are separate strings with no format check; any combination,
        ''' including only one of them, is written as given.
        ''' </summary>
        Private homeAcField As String

        Private homePhoneField As String

        Private dayAcField As String

        Private dayPhoneField As String

        ''' <summary>
        ''' Billing and service addresses use parallel sets of five strings, each optional on its
        ''' own; nothing copies one set into the other.
        ''' </summary>
        Private billAddr1Field As String

        Private billAddr2Field As String

        Private billCityField As String

        Private billStateField As String

        Private billZipField As String

        ''' <summary>
        ''' custID is plain text; the type does no lookup or format check against any other record.
        ''' </summary>
        Private custIDField As String

        Private servAddr1Field As String

        Private servAddr2Field As String

        Private servCityField As String

        Private servStateField As String

        Private servZipField As String

        ''' <summary>
        ''' Land description strings such as section, township and range are independent; the
        ''' serializer writes whichever of them are not Nothing.
        ''' </summary>
        Private countyField As String

        Private sectionField As String

        Private townshipField As String

        Private rangeField As String

        Private townshipNameField As String

        Private subdivisionField As String

        Private blockField As String

        Private lotField As String

        ''' <summary>
        ''' The district fields are opaque text to this class; no list of allowed values is
        ''' enforced.
        ''' </summary>
        Private boardDistField As String

        Private taxDistField As String

        Private franchiseDistField As String

        Private schoolDistField As String

        Private districtField As String

        ''' <summary>
        ''' systemVolts is a Single with its own Specified flag; 0 on a new instance is only a
        ''' default, not a reading.
        ''' </summary>
        Private systemVoltsField As Single

        ''' <summary>
        ''' Starts False, so systemVolts is omitted from output until a caller sets this to True.
        ''' </summary>
        Private systemVoltsFieldSpecified As Boolean

        ''' <summary>
        ''' The contractor and electrician contacts mirror each other, each a name plus two phone
        ''' strings, all optional and unvalidated.
        ''' </summary>
        Private contractorField As String

        Private contrAcField As String

        Private contrPhoneField As String

        Private electricianField As String

        Private elecAcField As String

        Private elecPhoneField As String

        Private woTypeField As String

        ''' <summary>
        ''' cd740c and ext740c are stored and written as given; the class attaches no meaning to
        ''' them.
        ''' </summary>
        Private cd740cField As String

        Private ext740cField As String

        Private loanNoField As String

        Private cwpYrField As String

        Private cwpCdField As String

        ''' <summary>
        ''' The Long fields budgetPur, cfmsCode, acNo, budgetCode, deptCode and grpCode each need
        ''' their Specified flag set, since a Long has no empty value and defaults to 0.
        ''' </summary>
        Private budgetPurField As Long

        Private budgetPurFieldSpecified As Boolean

        Private engrAsndField As String

        Private cfmsCodeField As Long

        Private cfmsCodeFieldSpecified As Boolean

        Private acNoField As Long

        Private acNoFieldSpecified As Boolean

        Private budgetCodeField As Long

        Private budgetCodeFieldSpecified As Boolean

        ''' <summary>
        ''' actCode is text while the neighbouring codes are Long, so it keeps leading zeros: "007"
        ''' stays "007", whereas deptCode given 007 would write 7.
        ''' </summary>
        Private actCodeField As String

        Private deptCodeField As Long

        Private deptCodeFieldSpecified As Boolean

        Private warehouseIDField As String

        Private grpCodeField As Long

        Private grpCodeFieldSpecified As Boolean

        Private crewCodeField As String

        ''' <summary>
        ''' startDate serializes as a full date and time, unlike clsDate and estDate, which are
        ''' restricted to the date part.
        ''' </summary>
        Private startDateField As Date

        Private startDateFieldSpecified As Boolean

        ''' <summary>
        ''' With DataType date only the calendar day is written, so a value holding a time of day
        ''' reads back at midnight of that day.
        ''' </summary>
        Private clsDateField As Date

        Private clsDateFieldSpecified As Boolean

        Private estDateField As Date

        Private estDateFieldSpecified As Boolean

        ''' <summary>
        ''' The enum-typed fields actionCode, loadDistrict and constGrade start at their zero member
        ''' and rely on their flags to be left out.
        ''' </summary>
        Private actionCodeField As actionCode

        Private actionCodeFieldSpecified As Boolean

        Private laborCategoryIDField As String

        ''' <summary>
        ''' atc is a Single with a Specified flag; values beyond about seven significant digits are
        ''' rounded when stored.
        ''' </summary>
        Private atcField As Single

        Private atcFieldSpecified As Boolean

        Private loadDistrictField As loadDistrict

        Private loadDistrictFieldSpecified As Boolean

        Private constGradeField As constGrade

        Private constGradeFieldSpecified As Boolean

        ''' <summary>
        ''' duration is a Single with no unit attached in this class; it is written only while
        ''' durationFieldSpecified is True.
        ''' </summary>
        Private durationField As Single

        Private durationFieldSpecified As Boolean

        Private accountNumberField As String

        ''' <summary>
        ''' An array of station objects; a Nothing array omits the stationList element, and an empty
        ''' array writes it with no children.
        ''' </summary>
        Private stationListField() As station

        ''' <summary>
        ''' A single nested object written through its own type's mapping; Nothing drops the
        ''' element.
        ''' </summary>
        Private backgroundGraphicsField As backgroundGraphics

        '''<remarks/>
        Public Property woNumber() As String
            Get
                Return Me.woNumberField
            End Get
            Set(ByVal value As String)
                ' No trimming or uniqueness check is made, so two orders may carry the same
                ' woNumber.
                Me.woNumberField = value
            End Set
        End Property

        '''<remarks/>
        Public Property jobNumber() As String
            Get
                ' jobNumber sits beside woNumber with no link enforced; either may be set without
                ' the other.
                Return Me.jobNumberField
            End Get
            Set(ByVal value As String)
                Me.jobNumberField = value
            End Set
        End Property

        '''<remarks/>
        Public Property jobDescr() As String
            Get
                Return Me.jobDescrField
            End Get
            Set(ByVal value As String)
                Me.jobDescrField = value
            End Set
        End Property

        '''<remarks/>
        Public Property statusCode() As String
            Get
                ' statusCode is a free string, unlike the enumerated actionCode, so any status
                ' text passes through unchanged.
                Return Me.statusCodeField
            End Get
            Set(ByVal value As String)
                Me.statusCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property designCode() As String
            Get
                Return Me.designCodeField
            End Get
            Set(ByVal value As String)
                Me.designCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property lastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(ByVal value As String)
                Me.lastNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property firstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set(ByVal value As String)
                Me.firstNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property mName() As String
            Get
                Return Me.mNameField
            End Get
            Set(ByVal value As String)
                Me.mNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property homeAc() As String
            Get
                ' Returns the stored text unchanged; the class never merges it with homePhone.
                Return Me.homeAcField
            End Get
            Set(ByVal value As String)
                Me.homeAcField = value
            End Set
        End Property

        '''<remarks/>
        Public Property homePhone() As String
            Get
                Return Me.homePhoneField
            End Get
            Set(ByVal value As String)
                Me.homePhoneField = value
            End Set
        End Property

        '''<remarks/>
        Public Property dayAc() As String
            Get
                Return Me.dayAcField
            End Get
            Set(ByVal value As String)
                Me.dayAcField = value
            End Set
        End Property

        '''<remarks/>
        Public Property dayPhone() As String
            Get
                Return Me.dayPhoneField
            End Get
            Set(ByVal value As String)
                Me.dayPhoneField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billAddr1() As String
            Get
                ' billAddr1 and billAddr2 are written as two separate elements; a second line left
                ' Nothing simply produces no billAddr2 element.
                Return Me.billAddr1Field
            End Get
            Set(ByVal value As String)
                Me.billAddr1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property billAddr2() As String
            Get
                Return Me.billAddr2Field
            End Get
            Set(ByVal value As String)
                Me.billAddr2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property billCity() As String
            Get
                Return Me.billCityField
            End Get
            Set(ByVal value As String)
                Me.billCityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billState() As String
            Get
                Return Me.billStateField
            End Get
            Set(ByVal value As String)
                Me.billStateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property billZip() As String
            Get
                Return Me.billZipField
            End Get
            Set(ByVal value As String)
                Me.billZipField = value
            End Set
        End Property

        '''<remarks/>
        Public Property custID() As String
            Get
                Return Me.custIDField
            End Get
            Set(ByVal value As String)
                Me.custIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property servAddr1() As String
            Get
                ' Service address parts may differ from the billing ones; nothing fills them from
                ' the bill fields when they are empty.
                Return Me.servAddr1Field
            End Get
            Set(ByVal value As String)
                Me.servAddr1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property servAddr2() As String
            Get
                Return Me.servAddr2Field
            End Get
            Set(ByVal value As String)
                Me.servAddr2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property servCity() As String
            Get
                Return Me.servCityField
            End Get
            Set(ByVal value As String)
                Me.servCityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property servState() As String
            Get
                Return Me.servStateField
            End Get
            Set(ByVal value As String)
                Me.servStateField = value
            End Set
        End Property

        '''<remarks/>
        Public Property servZip() As String
            Get
                Return Me.servZipField
            End Get
            Set(ByVal value As String)
                Me.servZipField = value
            End Set
        End Property

        '''<remarks/>
        Public Property county() As String
            Get
                ' county is optional text; an empty string and Nothing give different XML, an
                ' empty element versus none.
                Return Me.countyField
            End Get
            Set(ByVal value As String)
                Me.countyField = value
            End Set
        End Property

        '''<remarks/>
        Public Property section() As String
            Get
                Return Me.sectionField
            End Get
            Set(ByVal value As String)
                Me.sectionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property township() As String
            Get
                Return Me.townshipField
            End Get
            Set(ByVal value As String)
                Me.townshipField = value
            End Set
        End Property

        '''<remarks/>
        Public Property range() As String
            Get
                Return Me.rangeField
            End Get
            Set(ByVal value As String)
                Me.rangeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property townshipName() As String
            Get
                Return Me.townshipNameField
            End Get
            Set(ByVal value As String)
                Me.townshipNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property subdivision() As String
            Get
                Return Me.subdivisionField
            End Get
            Set(ByVal value As String)
                Me.subdivisionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property block() As String
            Get
                Return Me.blockField
            End Get
            Set(ByVal value As String)
                Me.blockField = value
            End Set
        End Property

        '''<remarks/>
        Public Property lot() As String
            Get
                Return Me.lotField
            End Get
            Set(ByVal value As String)
                Me.lotField = value
            End Set
        End Property

        '''<remarks/>
        Public Property boardDist() As String
            Get
                Return Me.boardDistField
            End Get
            Set(ByVal value As String)
                Me.boardDistField = value
            End Set
        End Property

        '''<remarks/>
        Public Property taxDist() As String
            Get
                Return Me.taxDistField
            End Get
            Set(ByVal value As String)
                Me.taxDistField = value
            End Set
        End Property

        '''<remarks/>
        Public Property franchiseDist() As String
            Get
                Return Me.franchiseDistField
            End Get
            Set(ByVal value As String)
                Me.franchiseDistField = value
            End Set
        End Property

        '''<remarks/>
        Public Property schoolDist() As String
            Get
                Return Me.schoolDistField
            End Get
            Set(ByVal value As String)
                Me.schoolDistField = value
            End Set
        End Property

        '''<remarks/>
        Public Property district() As String
            Get
                Return Me.districtField
            End Get
            Set(ByVal value As String)
                Me.districtField = value
            End Set
        End Property

        '''<remarks/>
        Public Property systemVolts() As Single
            Get
                Return Me.systemVoltsField
            End Get
            Set(ByVal value As Single)
                ' Setting a voltage here leaves systemVoltsSpecified unchanged; forget the flag
                ' and the value is dropped from the output.
                Me.systemVoltsField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property systemVoltsSpecified() As Boolean
            Get
                Return Me.systemVoltsFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' After deserialization this is True only when a systemVolts element was read;
                ' otherwise systemVolts stays 0.
                Me.systemVoltsFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property contractor() As String
            Get
                ' contractor holds the name string only; its phone parts live in contrAc and
                ' contrPhone.
                Return Me.contractorField
            End Get
            Set(ByVal value As String)
                Me.contractorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property contrAc() As String
            Get
                Return Me.contrAcField
            End Get
            Set(ByVal value As String)
                Me.contrAcField = value
            End Set
        End Property

        '''<remarks/>
        Public Property contrPhone() As String
            Get
                Return Me.contrPhoneField
            End Get
            Set(ByVal value As String)
                Me.contrPhoneField = value
            End Set
        End Property

        '''<remarks/>
        Public Property electrician() As String
            Get
                ' electrician is independent of contractor; both may be set on the same order.
                Return Me.electricianField
            End Get
            Set(ByVal value As String)
                Me.electricianField = value
            End Set
        End Property

        '''<remarks/>
        Public Property elecAc() As String
            Get
                Return Me.elecAcField
            End Get
            Set(ByVal value As String)
                Me.elecAcField = value
            End Set
        End Property

        '''<remarks/>
        Public Property elecPhone() As String
            Get
                Return Me.elecPhoneField
            End Get
            Set(ByVal value As String)
                Me.elecPhoneField = value
            End Set
        End Property

        '''<remarks/>
        Public Property woType() As String
            Get
                Return Me.woTypeField
            End Get
            Set(ByVal value As String)
                ' woType is free text; nothing limits it to a fixed set of values.
                Me.woTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property cd740c() As String
            Get
                Return Me.cd740cField
            End Get
            Set(ByVal value As String)
                Me.cd740cField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ext740c() As String
            Get
                Return Me.ext740cField
            End Get
            Set(ByVal value As String)
                Me.ext740cField = value
            End Set
        End Property

        '''<remarks/>
        Public Property loanNo() As String
            Get
                Return Me.loanNoField
            End Get
            Set(ByVal value As String)
                ' loanNo is text, so identifiers with letters or leading zeros survive a round
                ' trip unchanged.
                Me.loanNoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property cwpYr() As String
            Get
                Return Me.cwpYrField
            End Get
            Set(ByVal value As String)
                ' cwpYr is a string, not a number or Date, so no year range is checked.
                Me.cwpYrField = value
            End Set
        End Property

        '''<remarks/>
        Public Property cwpCd() As String
            Get
                Return Me.cwpCdField
            End Get
            Set(ByVal value As String)
                Me.cwpCdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property budgetPur() As Long
            Get
                Return Me.budgetPurField
            End Get
            Set(ByVal value As Long)
                ' A budgetPur of 0 is written only with budgetPurSpecified True; otherwise 0 and
                ' absence look the same to a caller.
                Me.budgetPurField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property budgetPurSpecified() As Boolean
            Get
                Return Me.budgetPurFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.budgetPurFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property engrAsnd() As String
            Get
                ' engrAsnd is stored unchanged; it holds text, not a reference to another object.
                Return Me.engrAsndField
            End Get
            Set(ByVal value As String)
                Me.engrAsndField = value
            End Set
        End Property

        '''<remarks/>
        Public Property cfmsCode() As Long
            Get
                Return Me.cfmsCodeField
            End Get
            Set(ByVal value As Long)
                ' cfmsCode keeps any Long, including negatives; the setter has no range check.
                Me.cfmsCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property cfmsCodeSpecified() As Boolean
            Get
                Return Me.cfmsCodeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cfmsCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property acNo() As Long
            Get
                Return Me.acNoField
            End Get
            Set(ByVal value As Long)
                ' acNo follows the same value-plus-flag rule: the stored number stays even when
                ' the flag is False, but it is not written.
                Me.acNoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property acNoSpecified() As Boolean
            Get
                Return Me.acNoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.acNoFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property budgetCode() As Long
            Get
                Return Me.budgetCodeField
            End Get
            Set(ByVal value As Long)
                ' budgetCode is a Long, so an input such as 0042 in the XML reads back as 42 and
                ' loses its leading zeros.
                Me.budgetCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property budgetCodeSpecified() As Boolean
            Get
                Return Me.budgetCodeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.budgetCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property actCode() As String
            Get
                Return Me.actCodeField
            End Get
            Set(ByVal value As String)
                ' actCode needs no flag: being a string, Nothing already leaves it out.
                Me.actCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property deptCode() As Long
            Get
                Return Me.deptCodeField
            End Get
            Set(ByVal value As Long)
                ' Set deptCodeSpecified alongside deptCode; the two setters are independent and
                ' neither updates the other.
                Me.deptCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property deptCodeSpecified() As Boolean
            Get
                Return Me.deptCodeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.deptCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property warehouseID() As String
            Get
                Return Me.warehouseIDField
            End Get
            Set(ByVal value As String)
                ' warehouseID is plain text with no check against any list of warehouses.
                Me.warehouseIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property grpCode() As Long
            Get
                Return Me.grpCodeField
            End Get
            Set(ByVal value As Long)
                ' grpCode is written only with grpCodeSpecified True; a Long allows values up to
                ' about 9.2 times ten to the eighteenth.
                Me.grpCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property grpCodeSpecified() As Boolean
            Get
                Return Me.grpCodeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.grpCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property crewCode() As String
            Get
                Return Me.crewCodeField
            End Get
            Set(ByVal value As String)
                ' crewCode is a single string here, while outageEvent in the same namespace keeps
                ' crews as an array.
                Me.crewCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property startDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set(ByVal value As Date)
                ' startDate keeps the time of day, since no DataType narrows it to a date.
                Me.startDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property startDateSpecified() As Boolean
            Get
                Return Me.startDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Remains False after a read when no startDate element is present, and startDate
                ' then holds the minimum Date value.
                Me.startDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property clsDate() As Date
            Get
                Return Me.clsDateField
            End Get
            Set(ByVal value As Date)
                Me.clsDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property clsDateSpecified() As Boolean
            Get
                Return Me.clsDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Only this flag, not the Date value, decides whether clsDate is written.
                Me.clsDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
        Public Property estDate() As Date
            Get
                Return Me.estDateField
            End Get
            Set(ByVal value As Date)
                ' estDate and clsDate are never compared, so an estimate earlier or later than the
                ' close is accepted.
                Me.estDateField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property estDateSpecified() As Boolean
            Get
                Return Me.estDateFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estDateFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property actionCode() As actionCode
            Get
                Return Me.actionCodeField
            End Get
            Set(ByVal value As actionCode)
                ' The enum value is written only with actionCodeSpecified True; otherwise the
                ' receiver sees no action at all rather than the zero member.
                Me.actionCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property actionCodeSpecified() As Boolean
            Get
                Return Me.actionCodeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Becomes True on reading when an actionCode element is present; enum text in the
                ' XML that matches no member makes deserialization fail rather than leaving this
                ' False.
                Me.actionCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property laborCategoryID() As String
            Get
                Return Me.laborCategoryIDField
            End Get
            Set(ByVal value As String)
                ' laborCategoryID is free text; nothing ties it to crewCode or to any other field.
                Me.laborCategoryIDField = value
            End Set
        End Property

        '''<remarks/>
        Public Property atc() As Single
            Get
                Return Me.atcField
            End Get
            Set(ByVal value As Single)
                ' atc is stored at Single precision, so 0.1 is held as about 0.100000001.
                Me.atcField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property atcSpecified() As Boolean
            Get
                Return Me.atcFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' atcSpecified False keeps atc out of the output even if a non-zero value was
                ' stored.
                Me.atcFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property loadDistrict() As loadDistrict
            Get
                Return Me.loadDistrictField
            End Get
            Set(ByVal value As loadDistrict)
                ' loadDistrict and its flag are separate; a flag left True after the value is
                ' reset writes the enum's zero member.
                Me.loadDistrictField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property loadDistrictSpecified() As Boolean
            Get
                Return Me.loadDistrictFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Read back as True only when a loadDistrict element was present in the input.
                Me.loadDistrictFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property constGrade() As constGrade
            Get
                Return Me.constGradeField
            End Get
            Set(ByVal value As constGrade)
                ' constGrade works the same way: the value and constGradeSpecified must both be
                ' set for the element to appear.
                Me.constGradeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property constGradeSpecified() As Boolean
            Get
                Return Me.constGradeFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.constGradeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property duration() As Single
            Get
                Return Me.durationField
            End Get
            Set(ByVal value As Single)
                ' duration accepts negative or zero values unchecked.
                Me.durationField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property durationSpecified() As Boolean
            Get
                Return Me.durationFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' With durationSpecified True and duration never assigned, 0 is written as though
                ' it were a real duration.
                Me.durationFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property accountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set(ByVal value As String)
                ' accountNumber is text and keeps any leading zeros, unlike the Long code fields.
                Me.accountNumberField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>
        Public Property stationList() As station()
            Get
                ' Returns the stored array itself, so callers that change its items change this
                ' work order.
                Return Me.stationListField
            End Get
            Set(ByVal value() As station)
                ' Entries that are Nothing get no nil marker because IsNullable is false, and
                ' items take the station type name as their element name.
                Me.stationListField = value
            End Set
        End Property

        '''<remarks/>
        Public Property backgroundGraphics() As backgroundGraphics
            Get
                Return Me.backgroundGraphicsField
            End Get
            Set(ByVal value As backgroundGraphics)
                ' Replacing the object drops the previous one from this order; Nothing removes the
                ' element from output.
                Me.backgroundGraphicsField = value
            End Set
        End Property
    End Class

End Namespace
