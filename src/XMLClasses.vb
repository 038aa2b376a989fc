' Defines the object tree that System.Xml.Serialization.XmlSerializer maps to and from three XML
' roots: ru, anexo_qp and versions. The classes hold no logic beyond field-backed properties, so
' every detail of the XML shape comes from the attributes on them. A ru document holds a header
' with an aplicacao block and a body. The body's anexos element wraps one anexo_qp, which lists
' estab entries, and each estab lists trabalhador entries. Coded values share codigoType, which
' pairs a tbl attribute with the element's text; its many empty subclasses only give each element
' its own XML type name. Optional decimals are written only when their matching Specified flag is
' True, while Long and enum attributes are always written, so unset ones appear as 0 or S.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorType
    
    ''' <summary>
    ''' Reference-typed members such as this String are left out of the output when Nothing, because
    ''' no element here is marked nullable; after reading, Nothing means the element was absent.
    ''' </summary>
    Private nomeField As String
    
    ''' <summary>
    ''' Each coded member uses a subclass of codigoType, so it serializes as one element whose tbl
    ''' attribute and text come from the shared base. Leaving the object Nothing drops the whole
    ''' element, not just its text.
    ''' </summary>
    Private ident_reg_apliField As trabalhadorTypeIdent_reg_apli
    
    Private nissField As String
    
    ''' <summary>
    ''' The declared type is sexType itself, which is also listed in codigoType's XmlInclude set, so
    ''' a sexType instance is written here without needing a type override.
    ''' </summary>
    Private sexoField As sexType
    
    ''' <summary>
    ''' This is carried as a String with XML type token, like the two fields after it. The
    ''' properties do no date parsing or checking, so whatever text the caller stores is what the
    ''' element carries.
    ''' </summary>
    Private data_nascField As String
    
    Private data_entr_empField As String
    
    Private data_ult_promField As String
    
    ''' <summary>
    ''' Like ident_reg_apli, this member and most that follow through org_temp_trab use an anonymous
    ''' subclass of codigoType declared in the anexo_qp namespace. Swapping one for another subclass
    ''' changes only the XML type name, not the tbl-plus-text shape.
    ''' </summary>
    Private tipo_contrField As trabalhadorTypeTipo_contr
    
    ''' <summary>
    ''' Unlike the anonymous trabalhador subclasses, countryType is a named type in the tipos_comuns
    ''' namespace. It is shared with other documents and listed in codigoType's XmlInclude set.
    ''' </summary>
    Private nacionalidadeField As countryType
    
    Private habil_litField As trabalhadorTypeHabil_lit
    
    Private sit_profField As trabalhadorTypeSit_prof
    
    Private profissaoField As trabalhadorTypeProfissao
    
    Private irctField As trabalhadorTypeIrct
    
    Private aplic_irctField As trabalhadorTypeAplic_irct
    
    Private cat_profField As trabalhadorTypeCat_prof
    
    Private nivel_qualField As trabalhadorTypeNivel_qual
    
    Private rdtField As trabalhadorTypeRdt
    
    ''' <summary>
    ''' This is the only plain token String in the run of coded members. It has no tbl attribute and
    ''' is just element text.
    ''' </summary>
    Private pntField As String
    
    Private dur_temp_trabField As trabalhadorTypeDur_temp_trab
    
    Private org_temp_trabField As trabalhadorTypeOrg_temp_trab
    
    ''' <summary>
    ''' A Decimal can never be Nothing, so XmlSerializer relies on the companion
    ''' rem_devida_OutSpecified flag to decide whether to write the element. For example, if the
    ''' value is set to 850.5 but the flag is left False, no element appears. Once the flag is True,
    ''' the element appears with 850.5.
    ''' </summary>
    Private rem_devida_OutField As Decimal
    
    ''' <summary>
    ''' This is read through the XmlIgnore'd rem_devida_OutSpecified property, so it never appears
    ''' as XML itself. On deserialization the serializer sets it to True when the element was
    ''' present, so False afterwards means absent, not zero.
    ''' </summary>
    Private rem_devida_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' This pairs with rem_paga_OutFieldSpecified exactly as rem_devida_Out pairs with its flag;
    ''' the value alone never causes output.
    ''' </summary>
    Private rem_paga_OutField As Decimal
    
    Private rem_paga_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' Serialized as a wrapper element mot_rem_inf_Out holding one motivo child per entry. A
    ''' Nothing array omits the wrapper, while an empty array writes an empty wrapper. IsNullable
    ''' False means entries are never written as nil elements.
    ''' </summary>
    Private mot_rem_inf_OutField() As trabalhadorTypeMotivo
    
    ''' <summary>
    ''' Schema type nonNegativeInteger is mapped to String, so no Specified flag is needed; Nothing
    ''' already omits the element. The setter does not check that the text is digits only.
    ''' </summary>
    Private horas_remun_OutField As String
    
    ''' <summary>
    ''' Setting sub_ref_Out does not touch sub_ref_OutFieldSpecified. Callers must set both or the
    ''' amount is silently dropped from the output.
    ''' </summary>
    Private sub_ref_OutField As Decimal
    
    Private sub_ref_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' This is the same value-plus-flag pair as sub_ref_Out; the flag below is what decides whether
    ''' the element is written.
    ''' </summary>
    Private sub_turn_OutField As Decimal
    
    Private sub_turn_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' This is another value-plus-flag pair. A deserialized 0 with the flag False means the element
    ''' was missing, while 0 with the flag True means an explicit zero.
    ''' </summary>
    Private out_sub_OutField As Decimal
    
    Private out_sub_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' This follows the same Specified rule as the other decimal amounts in this class.
    ''' </summary>
    Private prest_ir_OutField As Decimal
    
    Private prest_ir_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' This is the last Decimal with a Specified companion. After it, the numeric counts are
    ''' Strings that are omitted by leaving them Nothing.
    ''' </summary>
    Private r_supl_OutField As Decimal
    
    Private r_supl_OutFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written as nonNegativeInteger text. As with horas_remun_Out, any String stored here is
    ''' emitted without a range or format check.
    ''' </summary>
    Private horas_supl_OutField As String
    
    ''' <summary>
    ''' This is the same unchecked nonNegativeInteger String as the next field. Both are optional
    ''' because Nothing leaves them out.
    ''' </summary>
    Private t_horas_1art227Field As String
    
    Private t_horas_2art227Field As String
    
    '''<remarks/>
    Public Property nome() As String
        Get
            Return Me.nomeField
        End Get
        Set
            Me.nomeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ident_reg_apli() As trabalhadorTypeIdent_reg_apli
        Get
            Return Me.ident_reg_apliField
        End Get
        Set
            Me.ident_reg_apliField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property niss() As String
        Get
            Return Me.nissField
        End Get
        Set
            Me.nissField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property sexo() As sexType
        Get
            Return Me.sexoField
        End Get
        Set
            Me.sexoField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property data_nasc() As String
        Get
            Return Me.data_nascField
        End Get
        Set
            Me.data_nascField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property data_entr_emp() As String
        Get
            Return Me.data_entr_empField
        End Get
        Set
            Me.data_entr_empField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property data_ult_prom() As String
        Get
            Return Me.data_ult_promField
        End Get
        Set
            Me.data_ult_promField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property tipo_contr() As trabalhadorTypeTipo_contr
        Get
            Return Me.tipo_contrField
        End Get
        Set
            Me.tipo_contrField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property nacionalidade() As countryType
        Get
            Return Me.nacionalidadeField
        End Get
        Set
            Me.nacionalidadeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property habil_lit() As trabalhadorTypeHabil_lit
        Get
            Return Me.habil_litField
        End Get
        Set
            Me.habil_litField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property sit_prof() As trabalhadorTypeSit_prof
        Get
            Return Me.sit_profField
        End Get
        Set
            Me.sit_profField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property profissao() As trabalhadorTypeProfissao
        Get
            Return Me.profissaoField
        End Get
        Set
            Me.profissaoField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property irct() As trabalhadorTypeIrct
        Get
            Return Me.irctField
        End Get
        Set
            Me.irctField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property aplic_irct() As trabalhadorTypeAplic_irct
        Get
            Return Me.aplic_irctField
        End Get
        Set
            Me.aplic_irctField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property cat_prof() As trabalhadorTypeCat_prof
        Get
            Return Me.cat_profField
        End Get
        Set
            Me.cat_profField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property nivel_qual() As trabalhadorTypeNivel_qual
        Get
            Return Me.nivel_qualField
        End Get
        Set
            Me.nivel_qualField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property rdt() As trabalhadorTypeRdt
        Get
            Return Me.rdtField
        End Get
        Set
            Me.rdtField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property pnt() As String
        Get
            Return Me.pntField
        End Get
        Set
            Me.pntField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property dur_temp_trab() As trabalhadorTypeDur_temp_trab
        Get
            Return Me.dur_temp_trabField
        End Get
        Set
            Me.dur_temp_trabField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property org_temp_trab() As trabalhadorTypeOrg_temp_trab
        Get
            Return Me.org_temp_trabField
        End Get
        Set
            Me.org_temp_trabField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property rem_devida_Out() As Decimal
        Get
            Return Me.rem_devida_OutField
        End Get
        Set
            Me.rem_devida_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property rem_devida_OutSpecified() As Boolean
        Get
            Return Me.rem_devida_OutFieldSpecified
        End Get
        Set
            Me.rem_devida_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property rem_paga_Out() As Decimal
        Get
            Return Me.rem_paga_OutField
        End Get
        Set
            Me.rem_paga_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property rem_paga_OutSpecified() As Boolean
        Get
            Return Me.rem_paga_OutFieldSpecified
        End Get
        Set
            Me.rem_paga_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("motivo", IsNullable:=false)>  _
    Public Property mot_rem_inf_Out() As trabalhadorTypeMotivo()
        Get
            Return Me.mot_rem_inf_OutField
        End Get
        Set
            Me.mot_rem_inf_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
    Public Property horas_remun_Out() As String
        Get
            Return Me.horas_remun_OutField
        End Get
        Set
            Me.horas_remun_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property sub_ref_Out() As Decimal
        Get
            Return Me.sub_ref_OutField
        End Get
        Set
            Me.sub_ref_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property sub_ref_OutSpecified() As Boolean
        Get
            Return Me.sub_ref_OutFieldSpecified
        End Get
        Set
            Me.sub_ref_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property sub_turn_Out() As Decimal
        Get
            Return Me.sub_turn_OutField
        End Get
        Set
            Me.sub_turn_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property sub_turn_OutSpecified() As Boolean
        Get
            Return Me.sub_turn_OutFieldSpecified
        End Get
        Set
            Me.sub_turn_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property out_sub_Out() As Decimal
        Get
            Return Me.out_sub_OutField
        End Get
        Set
            Me.out_sub_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property out_sub_OutSpecified() As Boolean
        Get
            Return Me.out_sub_OutFieldSpecified
        End Get
        Set
            Me.out_sub_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property prest_ir_Out() As Decimal
        Get
            Return Me.prest_ir_OutField
        End Get
        Set
            Me.prest_ir_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property prest_ir_OutSpecified() As Boolean
        Get
            Return Me.prest_ir_OutFieldSpecified
        End Get
        Set
            Me.prest_ir_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property r_supl_Out() As Decimal
        Get
            Return Me.r_supl_OutField
        End Get
        Set
            Me.r_supl_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property r_supl_OutSpecified() As Boolean
        Get
            Return Me.r_supl_OutFieldSpecified
        End Get
        Set
            Me.r_supl_OutFieldSpecified = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
    Public Property horas_supl_Out() As String
        Get
            Return Me.horas_supl_OutField
        End Get
        Set
            Me.horas_supl_OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
    Public Property t_horas_1art227() As String
        Get
            Return Me.t_horas_1art227Field
        End Get
        Set
            Me.t_horas_1art227Field = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
    Public Property t_horas_2art227() As String
        Get
            Return Me.t_horas_2art227Field
        End Get
        Set
            Me.t_horas_2art227Field = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeIdent_reg_apli
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(sexType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(dcfType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(caeType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(lnType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(countryType)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class codigoType
    
    ''' <summary>
    ''' Written as the tbl attribute on whichever element uses this codigoType. When Nothing, the
    ''' attribute is omitted and only the text remains.
    ''' </summary>
    Private tblField As String
    
    ''' <summary>
    ''' Written as the element's text content through XmlText, so a coded element looks like an
    ''' opening tag with tbl, then this value, then the closing tag.
    ''' </summary>
    Private valueField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property tbl() As String
        Get
            Return Me.tblField
        End Get
        Set
            Me.tblField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlTextAttribute()>  _
    Public Property Value() As String
        Get
            Return Me.valueField
        End Get
        Set
            ' Inside this setter the unqualified Value is the implicit setter parameter, not the
            ' property of the same name, so the assignment stores the incoming text and does not
            ' recurse.
            Me.valueField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class countryType
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class lnType
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class caeType
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class dcfType
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Class sexType
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeTipo_contr
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeHabil_lit
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeSit_prof
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeProfissao
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeIrct
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeAplic_irct
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeCat_prof
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeNivel_qual
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeRdt
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeDur_temp_trab
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeOrg_temp_trab
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class trabalhadorTypeMotivo
    Inherits codigoType
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp"),  _
 System.Xml.Serialization.XmlRootAttribute("anexo_qp", [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp", IsNullable:=false)>  _
Public Class anexo_qpType

    ''' <summary>
    ''' This is the first element inside anexo_qp. Like the other String members here, it is omitted
    ''' when Nothing.
    ''' </summary>
    Private nome_entidadeField As String

    ''' <summary>
    ''' A nonNegativeInteger count kept as a String, so the serializer writes the stored text
    ''' unchanged and the property does no numeric check.
    ''' </summary>
    Private total_pess_servico_31OutField As String

    ''' <summary>
    ''' caeType and lnType below are named codigoType subclasses from the tipos_comuns namespace.
    ''' Each gives a tbl attribute plus text.
    ''' </summary>
    Private cae_31OutField As caeType

    Private natJur_31OutField As lnType

    ''' <summary>
    ''' Serialized as an estabs wrapper containing one estab element per entry. Nothing omits the
    ''' wrapper and IsNullable False keeps entries from being written as nil.
    ''' </summary>
    Private estabsField() As anexo_qpTypeEstab

    ''' <summary>
    ''' The initializer runs whenever the serializer builds a new instance, so an incoming anexo_qp
    ''' without an XML_DATA attribute still reads back as "1.1.0". Every newly built object also
    ''' writes that value unless the caller replaces it. Setting Nothing removes the attribute.
    ''' </summary>
    Private xML_DATAField As String = "1.1.0"

    ''' <summary>
    ''' Written as a token attribute on the anexo_qp root. It is a String, so no year range is
    ''' enforced here.
    ''' </summary>
    Private anoField As String

    ''' <summary>
    ''' A Long attribute has no Specified companion, so it is always written. An object whose
    ''' entidade was never set goes out with entidade="0".
    ''' </summary>
    Private entidadeField As Long

    '''<remarks/>
    Public Property nome_entidade() As String
        Get
            Return Me.nome_entidadeField
        End Get
        Set
            Me.nome_entidadeField = Value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")> _
    Public Property total_pess_servico_31Out() As String
        Get
            Return Me.total_pess_servico_31OutField
        End Get
        Set
            Me.total_pess_servico_31OutField = Value
        End Set
    End Property

    '''<remarks/>
    Public Property cae_31Out() As caeType
        Get
            Return Me.cae_31OutField
        End Get
        Set
            Me.cae_31OutField = Value
        End Set
    End Property

    '''<remarks/>
    Public Property natJur_31Out() As lnType
        Get
            Return Me.natJur_31OutField
        End Get
        Set
            Me.natJur_31OutField = Value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("estab", IsNullable:=False)> _
    Public Property estabs() As anexo_qpTypeEstab()
        Get
            Return Me.estabsField
        End Get
        Set
            Me.estabsField = Value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property XML_DATA() As String
        Get
            Return Me.xML_DATAField
        End Get
        Set
            Me.xML_DATAField = Value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")> _
    Public Property ano() As String
        Get
            Return Me.anoField
        End Get
        Set
            Me.anoField = Value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property entidade() As Long
        Get
            Return Me.entidadeField
        End Get
        Set
            Me.entidadeField = Value
        End Set
    End Property

End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
Public Class anexo_qpTypeEstab
    
    ''' <summary>
    ''' A nonNegativeInteger count for this estab, kept as unchecked String text in the same way as
    ''' total_pess_servico_31Out on the parent.
    ''' </summary>
    Private pess_servico_31OutField As String
    
    ''' <summary>
    ''' This uses the same caeType as the parent's cae_31Out, so each estab can carry its own coded
    ''' value with tbl and text.
    ''' </summary>
    Private cae_31OutField As caeType
    
    ''' <summary>
    ''' Serialized as a trabalhadores wrapper with one trabalhador child per entry. Each child is a
    ''' full trabalhadorType, so this array is where the worker records hang in the tree.
    ''' </summary>
    Private trabalhadoresField() As trabalhadorType
    
    ''' <summary>
    ''' Written as the id attribute of estab. Being a Long with no Specified flag, it is always
    ''' present and is 0 when never set.
    ''' </summary>
    Private idField As Long
    
    ''' <summary>
    ''' The enum attribute is always written. Because S is choiceType's first member and so its
    ''' default, an estab whose sede was never assigned is written with sede="S".
    ''' </summary>
    Private sedeField As choiceType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="nonNegativeInteger")>  _
    Public Property pess_servico_31Out() As String
        Get
            Return Me.pess_servico_31OutField
        End Get
        Set
            Me.pess_servico_31OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property cae_31Out() As caeType
        Get
            Return Me.cae_31OutField
        End Get
        Set
            Me.cae_31OutField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("trabalhador", IsNullable:=false)>  _
    Public Property trabalhadores() As trabalhadorType()
        Get
            Return Me.trabalhadoresField
        End Get
        Set
            Me.trabalhadoresField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property id() As Long
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = Value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property sede() As choiceType
        Get
            Return Me.sedeField
        End Get
        Set
            Me.sedeField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru")>  _
Public Class anexosType
    
    ''' <summary>
    ''' The XmlElement Namespace puts this child in the anexo_qp namespace even though anexosType
    ''' itself is in the ru namespace. Without it, the element would take the parent's ru namespace
    ''' and would not match anexo_qpType's namespace.
    ''' </summary>
    Private anexo_qpField As anexo_qpType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru/anexo_qp")>  _
    Public Property anexo_qp() As anexo_qpType
        Get
            Return Me.anexo_qpField
        End Get
        Set
            Me.anexo_qpField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru")>  _
Public Class bodyType
    
    ''' <summary>
    ''' This links body to anexos. A Nothing value drops the anexos element and with it the whole
    ''' anexo_qp subtree.
    ''' </summary>
    Private anexosField As anexosType
    
    '''<remarks/>
    Public Property anexos() As anexosType
        Get
            Return Me.anexosField
        End Get
        Set
            Me.anexosField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/versions"),  _
 System.Xml.Serialization.XmlRootAttribute("versions", [Namespace]:="http://www.gep.mtss.gov.pt/sguri/versions", IsNullable:=false)>  _
Public Class versionsType
    
    ''' <summary>
    ''' XmlElement("version") writes each entry as a repeated version element directly under the
    ''' versions root, with no wrapper. A Nothing array writes no version elements.
    ''' </summary>
    Private versionField() As versionsTypeVersion
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("version")>  _
    Public Property version() As versionsTypeVersion()
        Get
            Return Me.versionField
        End Get
        Set
            Me.versionField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.gep.mtss.gov.pt/sguri/versions")>  _
Public Class versionsTypeVersion
    
    ''' <summary>
    ''' This and the four fields below are plain Strings written as child elements of version. None
    ''' is parsed, so values such as XML_LAST_CHG stay text, and any that are Nothing are omitted.
    ''' </summary>
    Private xML_IDField As String
    
    Private xML_DESCField As String
    
    Private xML_VERSIONField As String
    
    Private xML_AREAField As String
    
    Private xML_LAST_CHGField As String
    
    '''<remarks/>
    Public Property XML_ID() As String
        Get
            Return Me.xML_IDField
        End Get
        Set
            Me.xML_IDField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property XML_DESC() As String
        Get
            Return Me.xML_DESCField
        End Get
        Set
            Me.xML_DESCField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property XML_VERSION() As String
        Get
            Return Me.xML_VERSIONField
        End Get
        Set
            Me.xML_VERSIONField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property XML_AREA() As String
        Get
            Return Me.xML_AREAField
        End Get
        Set
            Me.xML_AREAField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property XML_LAST_CHG() As String
        Get
            Return Me.xML_LAST_CHGField
        End Get
        Set
            Me.xML_LAST_CHGField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/tipos_comuns")>  _
Public Enum choiceType
    
    '''<remarks/>
    S
    
    '''<remarks/>
    N
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru"),  _
 System.Xml.Serialization.XmlRootAttribute("ru", [Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru", IsNullable:=false)>  _
Public Class ruType
    
    ''' <summary>
    ''' These are the two children of the ru root. Either one left Nothing is omitted, so a
    ''' header-only or body-only ru can be produced.
    ''' </summary>
    Private headerField As headerType
    
    Private bodyField As bodyType
    
    '''<remarks/>
    Public Property header() As headerType
        Get
            Return Me.headerField
        End Get
        Set
            Me.headerField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property body() As bodyType
        Get
            Return Me.bodyField
        End Get
        Set
            Me.bodyField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru")>  _
Public Class headerType
    
    ''' <summary>
    ''' This is the only child of header. When Nothing, header is written as an empty element as
    ''' long as header itself is set.
    ''' </summary>
    Private aplicacaoField As aplicacaoType
    
    '''<remarks/>
    Public Property aplicacao() As aplicacaoType
        Get
            Return Me.aplicacaoField
        End Get
        Set
            Me.aplicacaoField = Value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.0.30319.1"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.gep.mtss.gov.pt/sguri/ru")>  _
Public Class aplicacaoType
    
    ''' <summary>
    ''' These three Strings form the aplicacao block. Each is written as a child element in the ru
    ''' namespace and omitted when Nothing.
    ''' </summary>
    Private empresaField As String
    
    Private nomeField As String
    
    Private versaoField As String
    
    '''<remarks/>
    Public Property empresa() As String
        Get
            Return Me.empresaField
        End Get
        Set
            Me.empresaField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property nome() As String
        Get
            Return Me.nomeField
        End Get
        Set
            Me.nomeField = Value
        End Set
    End Property
    
    '''<remarks/>
    Public Property versao() As String
        Get
            Return Me.versaoField
        End Get
        Set
            Me.versaoField = Value
        End Set
    End Property
End Class
