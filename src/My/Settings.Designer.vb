Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Automatische My.Settings-Speicherfunktion"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 15.75pt, style=Bold")>  _
        Public Property Font() As Global.System.Drawing.Font
            Get
                Return CType(Me("Font"),Global.System.Drawing.Font)
            End Get
            Set
                Me("Font") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterfirma")>  _
        Public Property Firma() As String
            Get
                Return CType(Me("Firma"),String)
            End Get
            Set
                Me("Firma") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Vorname Nachname")>  _
        Public Property Name() As String
            Get
                Return CType(Me("Name"),String)
            End Get
            Set
                Me("Name") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Firmenleiter")>  _
        Public Property Zusatz() As String
            Get
                Return CType(Me("Zusatz"),String)
            End Get
            Set
                Me("Zusatz") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Musterstraße")>  _
        Public Property Straße() As String
            Get
                Return CType(Me("Straße"),String)
            End Get
            Set
                Me("Straße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("12345 Musterort")>  _
        Public Property Ort() As String
            Get
                Return CType(Me("Ort"),String)
            End Get
            Set
                Me("Ort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0123/456789")>  _
        Public Property Telefon() As String
            Get
                Return CType(Me("Telefon"),String)
            End Get
            Set
                Me("Telefon") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Mobil: 0123/4567890")>  _
        Public Property Mobil() As String
            Get
                Return CType(Me("Mobil"),String)
            End Get
            Set
                Me("Mobil") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Fax: 0123/4567890")>  _
        Public Property Fax() As String
            Get
                Return CType(Me("Fax"),String)
            End Get
            Set
                Me("Fax") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("E-Mail: Mustermann@muster.de")>  _
        Public Property Mail() As String
            Get
                Return CType(Me("Mail"),String)
            End Get
            Set
                Me("Mail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Homepage() As String
            Get
                Return CType(Me("Homepage"),String)
            End Get
            Set
                Me("Homepage") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("85")>  _
        Public Property Breite() As Single
            Get
                Return CType(Me("Breite"),Single)
            End Get
            Set
                Me("Breite") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("54")>  _
        Public Property Höhe() As Single
            Get
                Return CType(Me("Höhe"),Single)
            End Get
            Set
                Me("Höhe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property Textausrichtung() As Integer
            Get
                Return CType(Me("Textausrichtung"),Integer)
            End Get
            Set
                Me("Textausrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontKleinFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontKleinFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontKleinFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("YellowGreen")>  _
        Public Property Hintergrundfarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("Hintergrundfarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("Hintergrundfarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property Textrand() As Single
            Get
                Return CType(Me("Textrand"),Single)
            End Get
            Set
                Me("Textrand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 6.75pt")>  _
        Public Property FontKlein() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontKlein"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontKlein") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("15")>  _
        Public Property SeiteRandLinks() As Single
            Get
                Return CType(Me("SeiteRandLinks"),Single)
            End Get
            Set
                Me("SeiteRandLinks") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9")>  _
        Public Property SeiteRandOben() As Single
            Get
                Return CType(Me("SeiteRandOben"),Single)
            End Get
            Set
                Me("SeiteRandOben") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property SeiteAbstandRechts() As Single
            Get
                Return CType(Me("SeiteAbstandRechts"),Single)
            End Get
            Set
                Me("SeiteAbstandRechts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property SeiteAbstandUnten() As Single
            Get
                Return CType(Me("SeiteAbstandUnten"),Single)
            End Get
            Set
                Me("SeiteAbstandUnten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.9")>  _
        Public Property ÜberdruckY() As Single
            Get
                Return CType(Me("ÜberdruckY"),Single)
            End Get
            Set
                Me("ÜberdruckY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.9")>  _
        Public Property ÜberdruckX() As Single
            Get
                Return CType(Me("ÜberdruckX"),Single)
            End Get
            Set
                Me("ÜberdruckX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Schnittmarken() As Boolean
            Get
                Return CType(Me("Schnittmarken"),Boolean)
            End Get
            Set
                Me("Schnittmarken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckAusgleichX() As Single
            Get
                Return CType(Me("DruckAusgleichX"),Single)
            End Get
            Set
                Me("DruckAusgleichX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckAusgleichY() As Single
            Get
                Return CType(Me("DruckAusgleichY"),Single)
            End Get
            Set
                Me("DruckAusgleichY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property MusterBild() As Integer
            Get
                Return CType(Me("MusterBild"),Integer)
            End Get
            Set
                Me("MusterBild") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property MusterSchnitt() As Integer
            Get
                Return CType(Me("MusterSchnitt"),Integer)
            End Get
            Set
                Me("MusterSchnitt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MusterHelligkeit() As Single
            Get
                Return CType(Me("MusterHelligkeit"),Single)
            End Get
            Set
                Me("MusterHelligkeit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Bildpfad() As String
            Get
                Return CType(Me("Bildpfad"),String)
            End Get
            Set
                Me("Bildpfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property Bildgröße() As Single
            Get
                Return CType(Me("Bildgröße"),Single)
            End Get
            Set
                Me("Bildgröße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Rechnungsnummer() As String
            Get
                Return CType(Me("Rechnungsnummer"),String)
            End Get
            Set
                Me("Rechnungsnummer") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Code() As String
            Get
                Return CType(Me("Code"),String)
            End Get
            Set
                Me("Code") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MusterTransparenz() As Single
            Get
                Return CType(Me("MusterTransparenz"),Single)
            End Get
            Set
                Me("MusterTransparenz") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("5.03")>  _
        Public ReadOnly Property Programmversion() As String
            Get
                Return CType(Me("Programmversion"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ProgrammStartAnzahl() As Integer
            Get
                Return CType(Me("ProgrammStartAnzahl"),Integer)
            End Get
            Set
                Me("ProgrammStartAnzahl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontKleinFarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontKleinFarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontKleinFarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFarbverlauf() As Boolean
            Get
                Return CType(Me("FontFarbverlauf"),Boolean)
            End Get
            Set
                Me("FontFarbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontKleinFarbverlauf() As Boolean
            Get
                Return CType(Me("FontKleinFarbverlauf"),Boolean)
            End Get
            Set
                Me("FontKleinFarbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontFarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontFarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontKleinFarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontKleinFarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontKleinFarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontSchatten() As Boolean
            Get
                Return CType(Me("FontSchatten"),Boolean)
            End Get
            Set
                Me("FontSchatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontKleinSchatten() As Boolean
            Get
                Return CType(Me("FontKleinSchatten"),Boolean)
            End Get
            Set
                Me("FontKleinSchatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property FontSchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontSchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontSchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property FontKleinSchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontKleinSchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontKleinSchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontSchattenRichtung() As Integer
            Get
                Return CType(Me("FontSchattenRichtung"),Integer)
            End Get
            Set
                Me("FontSchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontKleinSchattenRichtung() As Integer
            Get
                Return CType(Me("FontKleinSchattenRichtung"),Integer)
            End Get
            Set
                Me("FontKleinSchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontSchattenStärke() As Single
            Get
                Return CType(Me("FontSchattenStärke"),Single)
            End Get
            Set
                Me("FontSchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontKleinSchattenStärke() As Single
            Get
                Return CType(Me("FontKleinSchattenStärke"),Single)
            End Get
            Set
                Me("FontKleinSchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Autoausrichtung() As Boolean
            Get
                Return CType(Me("Autoausrichtung"),Boolean)
            End Get
            Set
                Me("Autoausrichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property FontPositionX() As Single
            Get
                Return CType(Me("FontPositionX"),Single)
            End Get
            Set
                Me("FontPositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property FontKleinPositionX() As Single
            Get
                Return CType(Me("FontKleinPositionX"),Single)
            End Get
            Set
                Me("FontKleinPositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property FontPositionY() As Single
            Get
                Return CType(Me("FontPositionY"),Single)
            End Get
            Set
                Me("FontPositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property FontKleinPositionY() As Single
            Get
                Return CType(Me("FontKleinPositionY"),Single)
            End Get
            Set
                Me("FontKleinPositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BildAutogröße() As Boolean
            Get
                Return CType(Me("BildAutogröße"),Boolean)
            End Get
            Set
                Me("BildAutogröße") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property BildTransparent() As Boolean
            Get
                Return CType(Me("BildTransparent"),Boolean)
            End Get
            Set
                Me("BildTransparent") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property BildPositionX() As Single
            Get
                Return CType(Me("BildPositionX"),Single)
            End Get
            Set
                Me("BildPositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property BildPositionY() As Single
            Get
                Return CType(Me("BildPositionY"),Single)
            End Get
            Set
                Me("BildPositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HintergrundArt() As Integer
            Get
                Return CType(Me("HintergrundArt"),Integer)
            End Get
            Set
                Me("HintergrundArt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property HintergrundFarbüberlauf() As Global.System.Drawing.Color
            Get
                Return CType(Me("HintergrundFarbüberlauf"),Global.System.Drawing.Color)
            End Get
            Set
                Me("HintergrundFarbüberlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HintergrundFile() As String
            Get
                Return CType(Me("HintergrundFile"),String)
            End Get
            Set
                Me("HintergrundFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property HintergrundFarbüberlaufRichtung() As Integer
            Get
                Return CType(Me("HintergrundFarbüberlaufRichtung"),Integer)
            End Get
            Set
                Me("HintergrundFarbüberlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges1() As String
            Get
                Return CType(Me("Sonstiges1"),String)
            End Get
            Set
                Me("Sonstiges1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges2() As String
            Get
                Return CType(Me("Sonstiges2"),String)
            End Get
            Set
                Me("Sonstiges2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges3() As String
            Get
                Return CType(Me("Sonstiges3"),String)
            End Get
            Set
                Me("Sonstiges3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges4() As String
            Get
                Return CType(Me("Sonstiges4"),String)
            End Get
            Set
                Me("Sonstiges4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges5() As String
            Get
                Return CType(Me("Sonstiges5"),String)
            End Get
            Set
                Me("Sonstiges5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Sonstiges6() As String
            Get
                Return CType(Me("Sonstiges6"),String)
            End Get
            Set
                Me("Sonstiges6") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("379")>  _
        Public ReadOnly Property MusterMax() As Integer
            Get
                Return CType(Me("MusterMax"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DialogMeinung() As Boolean
            Get
                Return CType(Me("DialogMeinung"),Boolean)
            End Get
            Set
                Me("DialogMeinung") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("SYDENOR-Fixvis")>  _
        Public ReadOnly Property Programmname() As String
            Get
                Return CType(Me("Programmname"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Key() As String
            Get
                Return CType(Me("Key"),String)
            End Get
            Set
                Me("Key") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property MusterFarbverschiebung() As Single
            Get
                Return CType(Me("MusterFarbverschiebung"),Single)
            End Get
            Set
                Me("MusterFarbverschiebung") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9.90")>  _
        Public ReadOnly Property Preis() As String
            Get
                Return CType(Me("Preis"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MusterFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("MusterFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MusterFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Musterart() As Integer
            Get
                Return CType(Me("Musterart"),Integer)
            End Get
            Set
                Me("Musterart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property MusterFarbüberlauf() As Global.System.Drawing.Color
            Get
                Return CType(Me("MusterFarbüberlauf"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MusterFarbüberlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property MusterFarbüberlaufRichtung() As Integer
            Get
                Return CType(Me("MusterFarbüberlaufRichtung"),Integer)
            End Get
            Set
                Me("MusterFarbüberlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MusterFile() As String
            Get
                Return CType(Me("MusterFile"),String)
            End Get
            Set
                Me("MusterFile") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Programmstart() As Integer
            Get
                Return CType(Me("Programmstart"),Integer)
            End Get
            Set
                Me("Programmstart") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UpdateVorhanden() As String
            Get
                Return CType(Me("UpdateVorhanden"),String)
            End Get
            Set
                Me("UpdateVorhanden") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property UpdatePfad() As String
            Get
                Return CType(Me("UpdatePfad"),String)
            End Get
            Set
                Me("UpdatePfad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property UpdateZähler() As Integer
            Get
                Return CType(Me("UpdateZähler"),Integer)
            End Get
            Set
                Me("UpdateZähler") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NichtGezahlt() As Boolean
            Get
                Return CType(Me("NichtGezahlt"),Boolean)
            End Get
            Set
                Me("NichtGezahlt") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FreierText1() As String
            Get
                Return CType(Me("FreierText1"),String)
            End Get
            Set
                Me("FreierText1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FreierText2() As String
            Get
                Return CType(Me("FreierText2"),String)
            End Get
            Set
                Me("FreierText2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property FreierText3() As String
            Get
                Return CType(Me("FreierText3"),String)
            End Get
            Set
                Me("FreierText3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 6.75pt")>  _
        Public Property FontFrei1() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontFrei1"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontFrei1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 6.75pt")>  _
        Public Property FontFrei2() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontFrei2"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontFrei2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Times New Roman, 6.75pt")>  _
        Public Property FontFrei3() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontFrei3"),Global.System.Drawing.Font)
            End Get
            Set
                Me("FontFrei3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei1Farbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei1Farbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei1Farbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei2Farbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei2Farbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei2Farbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei3Farbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei3Farbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei3Farbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei1PositionX() As Single
            Get
                Return CType(Me("FontFrei1PositionX"),Single)
            End Get
            Set
                Me("FontFrei1PositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei2PositionX() As Single
            Get
                Return CType(Me("FontFrei2PositionX"),Single)
            End Get
            Set
                Me("FontFrei2PositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei3PositionX() As Single
            Get
                Return CType(Me("FontFrei3PositionX"),Single)
            End Get
            Set
                Me("FontFrei3PositionX") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei1PositionY() As Single
            Get
                Return CType(Me("FontFrei1PositionY"),Single)
            End Get
            Set
                Me("FontFrei1PositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property FontFrei2PositionY() As Single
            Get
                Return CType(Me("FontFrei2PositionY"),Single)
            End Get
            Set
                Me("FontFrei2PositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("4")>  _
        Public Property FontFrei3PositionY() As Single
            Get
                Return CType(Me("FontFrei3PositionY"),Single)
            End Get
            Set
                Me("FontFrei3PositionY") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei1Farbverlauf() As Boolean
            Get
                Return CType(Me("FontFrei1Farbverlauf"),Boolean)
            End Get
            Set
                Me("FontFrei1Farbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei2Farbverlauf() As Boolean
            Get
                Return CType(Me("FontFrei2Farbverlauf"),Boolean)
            End Get
            Set
                Me("FontFrei2Farbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei3Farbverlauf() As Boolean
            Get
                Return CType(Me("FontFrei3Farbverlauf"),Boolean)
            End Get
            Set
                Me("FontFrei3Farbverlauf") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei1FarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei1FarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei1FarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei2FarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei2FarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei2FarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FontFrei3FarbverlaufFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei3FarbverlaufFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei3FarbverlaufFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei1FarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontFrei1FarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontFrei1FarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei2FarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontFrei2FarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontFrei2FarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei3FarbverlaufRichtung() As Integer
            Get
                Return CType(Me("FontFrei3FarbverlaufRichtung"),Integer)
            End Get
            Set
                Me("FontFrei3FarbverlaufRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei1Schatten() As Boolean
            Get
                Return CType(Me("FontFrei1Schatten"),Boolean)
            End Get
            Set
                Me("FontFrei1Schatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei2Schatten() As Boolean
            Get
                Return CType(Me("FontFrei2Schatten"),Boolean)
            End Get
            Set
                Me("FontFrei2Schatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FontFrei3Schatten() As Boolean
            Get
                Return CType(Me("FontFrei3Schatten"),Boolean)
            End Get
            Set
                Me("FontFrei3Schatten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property FontFrei1SchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei1SchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei1SchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property FontFrei2SchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei2SchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei2SchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
        Public Property FontFrei3SchattenFarbe() As Global.System.Drawing.Color
            Get
                Return CType(Me("FontFrei3SchattenFarbe"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FontFrei3SchattenFarbe") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei1SchattenRichtung() As Integer
            Get
                Return CType(Me("FontFrei1SchattenRichtung"),Integer)
            End Get
            Set
                Me("FontFrei1SchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei2SchattenRichtung() As Integer
            Get
                Return CType(Me("FontFrei2SchattenRichtung"),Integer)
            End Get
            Set
                Me("FontFrei2SchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FontFrei3SchattenRichtung() As Integer
            Get
                Return CType(Me("FontFrei3SchattenRichtung"),Integer)
            End Get
            Set
                Me("FontFrei3SchattenRichtung") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontFrei1SchattenStärke() As Single
            Get
                Return CType(Me("FontFrei1SchattenStärke"),Single)
            End Get
            Set
                Me("FontFrei1SchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontFrei2SchattenStärke() As Single
            Get
                Return CType(Me("FontFrei2SchattenStärke"),Single)
            End Get
            Set
                Me("FontFrei2SchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property FontFrei3SchattenStärke() As Single
            Get
                Return CType(Me("FontFrei3SchattenStärke"),Single)
            End Get
            Set
                Me("FontFrei3SchattenStärke") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Verzeichnis() As String
            Get
                Return CType(Me("Verzeichnis"),String)
            End Get
            Set
                Me("Verzeichnis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DruckStart() As Integer
            Get
                Return CType(Me("DruckStart"),Integer)
            End Get
            Set
                Me("DruckStart") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.WelnoVio.My.MySettings
            Get
                Return Global.WelnoVio.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
