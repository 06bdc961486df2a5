' Defines three enumerations whose members stand for the text values of XML elements and
' attributes, so an XmlSerializer can turn that text into typed values and back. The attributes on
' each enum put it in the XML namespace named in its XmlTypeAttribute. Without an
' XmlEnumAttribute, a member is read and written under its own identifier. With one, the
' attribute's text is used instead, because that text holds spaces, dots or hyphens that a Visual
' Basic identifier cannot hold. Each enum keeps the language default of Integer values that start
' at 0 in declaration order, so inserting or reordering members shifts the numbers behind every
' later member.
Namespace OD_OA
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")> _
    Public Enum uom

        ''' <summary>
        ''' Wh has the value 0, which is also the default of any uom field or variable never
        ''' assigned. Such a field therefore serializes as "Wh" rather than being left out.
        ''' </summary>
        Wh

        W

        kWh

        kW

        MWh

        MW

        GWh

        GW

        microWh

        microW

        VARh

        VAR

        kVARh

        kVAR

        MVARh

        MVAR

        GVARh

        GVAR

        microVARh

        microVAR

        VAh

        VA

        kVAh

        kVA

        MVAh

        MVA

        GVAh

        GVA

        microVAh

        microVA

        Qh

        Q

        kQh

        kQ

        MQh

        MQ

        GQh

        GQ

        microQh

        microQ

        ''' <summary>
        ''' From here on, some members carry an XmlEnumAttribute. For example, VRMS is written as "V
        ''' RMS", and reading "V RMS" gives VRMS, while the bare text "VRMS" is not accepted.
        ''' Members without the attribute, such as V just below, keep their identifier as the XML
        ''' text.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("V RMS")> _
        VRMS

        <System.Xml.Serialization.XmlEnumAttribute("kV RMS")> _
        kVRMS

        <System.Xml.Serialization.XmlEnumAttribute("MV RMS")> _
        MVRMS

        <System.Xml.Serialization.XmlEnumAttribute("microV RMS")> _
        microVRMS

        V

        kV

        MV

        microV

        <System.Xml.Serialization.XmlEnumAttribute("Vsquared RMS")> _
        VsquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("kVsquared RMS")> _
        kVsquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("MVsquared RMS")> _
        MVsquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("microVsquared RMS")> _
        microVsquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("Amps RMS")> _
        AmpsRMS

        <System.Xml.Serialization.XmlEnumAttribute("kAmps RMS")> _
        kAmpsRMS

        ''' <summary>
        ''' The XML text here is exactly "Mamps RMS", with a lowercase a. Only that spelling matches
        ''' on input, and the plain Mamps member below likewise serializes as "Mamps".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Mamps RMS")> _
        MampsRMS

        <System.Xml.Serialization.XmlEnumAttribute("microAmps RMS")> _
        microAmpsRMS

        Amps

        kAmps

        Mamps

        microAmps

        <System.Xml.Serialization.XmlEnumAttribute("Amps squared RMS")> _
        AmpssquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("kAmps squared RMS")> _
        kAmpssquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("Mamps squared RMS")> _
        MampssquaredRMS

        <System.Xml.Serialization.XmlEnumAttribute("microAmps squared RMS")> _
        microAmpssquaredRMS

        ''' <summary>
        ''' The dotted abbreviation cannot appear in an identifier, so the attribute supplies
        ''' "T.H.D. Voltage" as the wire text while the member name drops the dots and the space.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("T.H.D. Voltage")> _
        THDVoltage

        <System.Xml.Serialization.XmlEnumAttribute("T.H.D. Current")> _
        THDCurrent

        <System.Xml.Serialization.XmlEnumAttribute("Voltage phase angle")> _
        Voltagephaseangle

        <System.Xml.Serialization.XmlEnumAttribute("Current phase angle")> _
        Currentphaseangle

        <System.Xml.Serialization.XmlEnumAttribute("Power factor")> _
        Powerfactor

        Time

        ''' <summary>
        ''' The brackets escape the Date keyword so it can be used as a member name. The brackets
        ''' are not part of the name, so the member is written and read as "Date".
        ''' </summary>
        [Date]

        <System.Xml.Serialization.XmlEnumAttribute("Date time")> _
        Datetime

        <System.Xml.Serialization.XmlEnumAttribute("Interval timer")> _
        Intervaltimer

        Frequency

        Counter

        <System.Xml.Serialization.XmlEnumAttribute("Sense input")> _
        Senseinput

        ''' <summary>
        ''' The "Nbr of ..." members that follow are event tallies kept as units. Each maps
        ''' one-to-one to its spaced text, for example Nbrofsag to "Nbr of sag".
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Nbr of pulse")> _
        Nbrofpulse

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of sag")> _
        Nbrofsag

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of swells")> _
        Nbrofswells

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of power outage")> _
        Nbrofpoweroutage

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of excursion low")> _
        Nbrofexcursionlow

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of excursion high")> _
        Nbrofexcursionhigh

        <System.Xml.Serialization.XmlEnumAttribute("Normal voltage period")> _
        Normalvoltageperiod

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of voltage unbalance")> _
        Nbrofvoltageunbalance

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of V T.H.D. excess")> _
        NbrofVTHDexcess

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of amps T.H.D. excess")> _
        NbrofampsTHDexcess

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of demand resets")> _
        Nbrofdemandresets

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of times programmed")> _
        Nbroftimesprogrammed

        <System.Xml.Serialization.XmlEnumAttribute("Minutes on battery")> _
        Minutesonbattery

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of inversion")> _
        Nbrofinversion

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of removal")> _
        Nbrofremoval

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of reprogramming")> _
        Nbrofreprogramming

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of power loss")> _
        Nbrofpowerloss

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of reverse rotation")> _
        Nbrofreverserotation

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of physical tamper")> _
        Nbrofphysicaltamper

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of encoder tamper")> _
        Nbrofencodertamper

        <System.Xml.Serialization.XmlEnumAttribute("Nbr of watchdog")> _
        Nbrofwatchdog

        ''' <summary>
        ''' Gas-volume units come in corrected and uncorrected forms, each with a per-hour rate. The
        ''' four words in the XML text collapse into one identifier, as in "cubic meters per Hr
        ''' corrected" to cubicmetersperHrcorrected.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("cubic meters uncorrected")> _
        cubicmetersuncorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic meters per Hr uncorrected")> _
        cubicmetersperHruncorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic meters corrected")> _
        cubicmeterscorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic meters per Hr corrected")> _
        cubicmetersperHrcorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet uncorrected")> _
        cubicfeetuncorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet per Hr uncorrected")> _
        cubicfeetperHruncorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet corrected")> _
        cubicfeetcorrected

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet per Hr corrected")> _
        cubicfeetperHrcorrected

        <System.Xml.Serialization.XmlEnumAttribute("deg C")> _
        degC

        <System.Xml.Serialization.XmlEnumAttribute("deg F")> _
        degF

        <System.Xml.Serialization.XmlEnumAttribute("deg K")> _
        degK

        Joules

        <System.Xml.Serialization.XmlEnumAttribute("Joules per Hr")> _
        JoulesperHr

        kJoules

        <System.Xml.Serialization.XmlEnumAttribute("kJoules per Hr")> _
        kJoulesperHr

        MJoules

        <System.Xml.Serialization.XmlEnumAttribute("MJoules per Hr")> _
        MJoulesperHr

        microJoules

        <System.Xml.Serialization.XmlEnumAttribute("microJoules per Hr")> _
        microJoulesperHr

        Therm

        <System.Xml.Serialization.XmlEnumAttribute("Therm per Hr")> _
        ThermperHr

        <System.Xml.Serialization.XmlEnumAttribute("Static pascal")> _
        Staticpascal

        <System.Xml.Serialization.XmlEnumAttribute("Differential pascal")> _
        Differentialpascal

        <System.Xml.Serialization.XmlEnumAttribute("Static pound per square inch")> _
        Staticpoundpersquareinch

        <System.Xml.Serialization.XmlEnumAttribute("Differential pound per square inch")> _
        Differentialpoundpersquareinch

        <System.Xml.Serialization.XmlEnumAttribute("Gram square cm")> _
        Gramsquarecm

        <System.Xml.Serialization.XmlEnumAttribute("Meter HG column")> _
        MeterHGcolumn

        <System.Xml.Serialization.XmlEnumAttribute("Inches HG column")> _
        InchesHGcolumn

        <System.Xml.Serialization.XmlEnumAttribute("Inches H2O column")> _
        InchesH2Ocolumn

        Bar

        <System.Xml.Serialization.XmlEnumAttribute("percent relative humidity")> _
        percentrelativehumidity

        <System.Xml.Serialization.XmlEnumAttribute("PPM odorant")> _
        PPModorant

        <System.Xml.Serialization.XmlEnumAttribute("cubic meter")> _
        cubicmeter

        <System.Xml.Serialization.XmlEnumAttribute("cubic meter per Hr")> _
        cubicmeterperHr

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet")> _
        cubicfeet

        <System.Xml.Serialization.XmlEnumAttribute("cubic feet per Hr")> _
        cubicfeetperHr

        ''' <summary>
        ''' ccf has no attribute, so its XML text is the identifier "ccf". Its rate counterpart
        ''' below needs one because of the spaces in "ccf per Hr".
        ''' </summary>
        ccf

        <System.Xml.Serialization.XmlEnumAttribute("ccf per Hr")> _
        ccfperHr

        <System.Xml.Serialization.XmlEnumAttribute("US gl")> _
        USgl

        <System.Xml.Serialization.XmlEnumAttribute("US gl per Hr")> _
        USglperHr

        <System.Xml.Serialization.XmlEnumAttribute("IMP gl")> _
        IMPgl

        <System.Xml.Serialization.XmlEnumAttribute("IMP gl per Hr")> _
        IMPglperHr

        <System.Xml.Serialization.XmlEnumAttribute("Acre ft")> _
        Acreft

        <System.Xml.Serialization.XmlEnumAttribute("PPM lead")> _
        PPMlead

        turbidity

        <System.Xml.Serialization.XmlEnumAttribute("PPM chlorine")> _
        PPMchlorine

        <System.Xml.Serialization.XmlEnumAttribute("PH factor")> _
        PHfactor

        Corrosion

        Ionization

        <System.Xml.Serialization.XmlEnumAttribute("PPM SO2")> _
        PPMSO2

        liters

        <System.Xml.Serialization.XmlEnumAttribute("pounds per square foot")> _
        poundspersquarefoot

        <System.Xml.Serialization.XmlEnumAttribute("inches of water")> _
        inchesofwater

        <System.Xml.Serialization.XmlEnumAttribute("ft of water")> _
        ftofwater

        atmospheres

        Dollar

        inches

        ft

        m

        dm

        km

        cm

        mm

        ''' <summary>
        ''' microm is the last member and is written as "micro m". A unit added after it gets the
        ''' next integer without renumbering earlier members, while one inserted before it shifts
        ''' every later value.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("micro m")> _
        microm
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")> _
    Public Enum wdgCode

        ''' <summary>
        ''' Reading "Y-Y" gives YY, and writing YY produces "Y-Y". The text "YY" has no match.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Y-Y")> _
        YY

        <System.Xml.Serialization.XmlEnumAttribute("D-Y")> _
        DY

        <System.Xml.Serialization.XmlEnumAttribute("Grounded Y-D")> _
        GroundedYD

        <System.Xml.Serialization.XmlEnumAttribute("Ungrounded Y-D")> _
        UngroundedYD

        <System.Xml.Serialization.XmlEnumAttribute("Open Y-D")> _
        OpenYD

        <System.Xml.Serialization.XmlEnumAttribute("D-D")> _
        DD

        <System.Xml.Serialization.XmlEnumAttribute("Y-Y Grounded Imp")> _
        YYGroundedImp

        ''' <summary>
        ''' The XML text "Y-Y 3ph core type" starts its last part with a digit and contains spaces,
        ''' so the identifier merges it into YY3phcoretype.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Y-Y 3ph core type")> _
        YY3phcoretype

        <System.Xml.Serialization.XmlEnumAttribute("D-D one")> _
        DDone

        <System.Xml.Serialization.XmlEnumAttribute("D-D open")> _
        DDopen

        <System.Xml.Serialization.XmlEnumAttribute("Y-Y-D Ground")> _
        YYDGround

        <System.Xml.Serialization.XmlEnumAttribute("Y-D one")> _
        YDone

        <System.Xml.Serialization.XmlEnumAttribute("D-Y open")> _
        DYopen
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.multispeak.org/Version_3.0")> _
    Public Enum zUnit

        Ohms

        Percent

        ''' <summary>
        ''' Only "Per Unit", with the space, deserializes to this member. The other three members
        ''' use their identifiers as text.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Per Unit")> _
        PerUnit

        Total
    End Enum
End Namespace
