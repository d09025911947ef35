' Holds the program's settings as public auto-implemented properties, with attributes that give
' each one a property-grid category, a description and, for many, the name of a form control it
' mirrors. Callers read and write settings by name as text: GetProperty and SetProperty use late
' binding, and SetProperty then copies the new value into the linked control. The control is found
' by a recursive search of Form1's control tree. GetPropertyType and GetLinkedObject reflect over
' the type of Parametres, while GetLinkedObjectType reflects over this class itself. Every helper
' catches its own exceptions, logs them through myLog and returns a fallback value instead of
' throwing.
Imports System.ComponentModel

''' <summary>
''' The properties hold no logic and raise no events, so a value changes only through direct
''' assignment or SetProperty. Because the helpers find properties by their text name, renaming a
''' property here silently breaks any caller that passes the old name as a string; the call is then
''' only logged.
''' </summary>
Public Class ConfiguracioParametres


    ''' <summary>
    ''' Only writes the given name to the log after a "**NotifyPropertyChanged:" prefix. It raises
    ''' no event, and the class implements no change-notification interface, so nothing listening
    ''' for changes is told.
    ''' </summary>
    Private Sub NotifyPropertyChanged(ByVal info As String)
        myLog("**NotifyPropertyChanged:" & info, True, True)
    End Sub

    ''' <summary>
    ''' Reads a setting by its text name through late-bound CallByName. An unknown name or a getter
    ''' that throws is logged and yields Nothing. An unset String property also yields Nothing, so a
    ''' caller cannot tell "missing setting" from "empty setting" by the result alone.
    ''' </summary>
    Public Function GetProperty(ByVal PropName As String) As Object
        Dim theret As Object = Nothing
        Try
            theret = CallByName(Me, PropName, CallType.Get)
        Catch ex As Exception
            myLog("ConfiguracioParametres. No troba la confirguracio " & PropName, True, True)

        End Try

        Return theret
    End Function

    ''' <summary>
    ''' Runs three independent stages, each in its own Try: normalise an empty value, assign the
    ''' property, then push the value to the linked control. A failure in one stage is logged and
    ''' the next stage still runs. The control can therefore receive a value even when the property
    ''' assignment itself failed.
    ''' </summary>
    Public Sub SetProperty(ByVal PropName As String, ByVal value As Object)
        Dim control As Object

        Try
            ' An empty value is replaced only for the property types matched below. For a String
            ' property GetPropertyType returns "String", nothing matches, and "" is stored as is.
            ' If comparing a non-string value with "" throws, the exception is logged and the
            ' value goes on unchanged.
            If value = "" Then
                ' The Select compares against the CLR type name returned by GetPropertyType. For a
                ' Boolean setting such as SubirSinStock it returns "Boolean", so
                ' SetProperty("SubirSinStock", "") stores False rather than failing to convert the
                ' empty text.
                Select Case GetPropertyType(PropName)
                    Case "Integer"
                        value = 0
                    Case "Boolean"
                        value = False
                End Select
            End If
        Catch ex As Exception
            myLog("Error in SetProperty getting property type " & ex.Message, True, True)
        End Try

        Try
            ' Late binding converts the value to the property's type at assignment. For example,
            ' the text "True" becomes Boolean True for a Boolean setting. A value that cannot be
            ' converted, or a name with no settable property, throws here and is only logged.
            CallByName(Me, PropName, CallType.Set, value)
        Catch ex As Exception
            myLog("Error in SetProperty from ConfiguracioParametres: " & ex.Message, True, True)

        End Try

        Try
            ' Only the first element, the control name, is used here. The second LinkedObject
            ' argument plays no part in choosing the control or the member to set.
            control = GetLinkedObject(PropName)
            ' Settings without a LinkedObject attribute get {"", ""} back from GetLinkedObject, so
            ' they skip the control update entirely.
            If Not (control(0) = "") Then
                ' The search starts at Form1's top-level controls, so a linked control is found
                ' only if it lives somewhere inside that form's control tree.
                Dim o As Object = getmyObject(control(0), Form1)
                If Not IsNothing(o) Then
                    Dim controlPropertyName As String = "value"
                    ' Matches the exact runtime type. A control derived from TextBox, ComboBox or
                    ' CheckBox falls to the "value" branch, and setting "value" fails on a control
                    ' with no such member; that failure is caught and logged below.
                    Select Case o.GetType
                        ' For example, SetProperty("Iva_defecto", "21") finds TextBox14 through
                        ' the attribute and writes "21" to its Text.
                        Case GetType(TextBox)
                            controlPropertyName = "text"
                        ' ComboBox-linked settings are written to SelectedValue, not Text, so the
                        ' value is matched against the combo's value member rather than its
                        ' displayed text.
                        Case GetType(ComboBox)
                            controlPropertyName = "SelectedValue"
                        ' CheckBox-linked settings go to Checked. Late binding resolves the
                        ' lower-case member name and converts the value to Boolean, so False or
                        ' "False" clears the box.
                        Case GetType(CheckBox)
                            controlPropertyName = "checked"
                        Case Else
                            controlPropertyName = "value"
                    End Select
                    ' Member names in late-bound CallByName are not case-sensitive, which is why
                    ' the lower-case "text" and "checked" reach the Text and Checked properties.
                    CallByName(o, controlPropertyName, CallType.Set, value)

                End If
            End If
        Catch ex As Exception
            myLog("Error in Linked SetProperty from ConfiguracioParametres: " & ex.Message, True, True)

        End Try

    End Sub

    ''' <summary>
    ''' Depth-first search for a control by Name. It checks each child of theObject in collection
    ''' order and descends into a child that has children before moving on, so it returns the first
    ''' match found that way. It returns Nothing when no control matches, when the depth limit is
    ''' reached or when enumerating throws.
    ''' </summary>
    Private Function getmyObject(ByVal theName As String, ByVal theObject As Object, Optional ByVal level As Integer = 0) As Object

        Try
            ' Stops descending after level 20. Since the top call is level 0, controls nested more
            ' than 21 containers deep are never examined.
            If level > 20 Then
                Return Nothing
            End If
            ' theObject is late-bound. An object with no Controls member throws here, and the
            ' catch below logs it and returns Nothing.
            For Each c As System.Windows.Forms.Control In theObject.Controls

                If c.Name = theName Then
                    Return c
                Else

                    ' Only containers with child controls are searched recursively, so leaf
                    ' controls cost a single name check.
                    If c.HasChildren Then
                        ' A Nothing result from a subtree means "not found there", so the loop
                        ' continues with the remaining siblings instead of returning.
                        Dim b As Object = getmyObject(theName, c, level + 1)
                        If Not IsNothing(b) Then
                            Return b
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            myLog("Error in getmyObject from ConfiguracioParametres: " & ex.Message, True, True)
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the Name of the CLR type of the matching public property on Parametres' type, for
    ''' example "String" or "Boolean". This is the short type name, not the VB keyword. SetProperty
    ''' uses the result to decide what an empty value becomes.
    ''' </summary>
    Public Function GetPropertyType(ByVal PropName As String) As String
        Try
            ' Reflection runs over Parametres, not Me, so the answer depends on whatever object
            ' Parametres holds when this is called.
            For Each prop As System.Reflection.PropertyInfo In Parametres.GetType().GetProperties()
                If prop.Name = PropName Then
                    Return prop.PropertyType.Name
                End If
            Next

        Catch ex As Exception
            myLog("Error in GetLinkedObject from ConfiguracioParametres: " & ex.ToString, True, True)
        End Try

        ' Reached when no property has that name or reflection throws. The lower-case "string"
        ' matches no case in SetProperty, so an empty value is then passed on unchanged.
        Return "string"
    End Function

    ''' <summary>
    ''' Returns a two-element array {controlName, secondArgument} read from the LinkedObject
    ''' attribute of the named property on Parametres' type. If the property is not found, has no
    ''' such attribute or reflection throws, it returns {"", ""}. The array always has two elements,
    ''' so callers can index 0 and 1 without a length check.
    ''' </summary>
    Public Function GetLinkedObject(ByVal PropName As String) As String()
        Dim bValue

        Dim Var_PropList
        Dim objectName As String
        Dim objectProperty As String
        Try
            ' GetProperties with no binding flags returns the type's public properties, so a
            ' non-public property with the requested name is never considered.
            Var_PropList = Parametres.GetType().GetProperties

            For Each prop In Var_PropList
                If prop.Name = PropName Then
                    bValue = prop

                    ' The attribute is recognised by its type name only. Any attribute class named
                    ' LinkedObjectAttribute, from any namespace, would be read the same way.
                    For Each attribute In prop.CustomAttributes
                        If attribute.AttributeType.Name = "LinkedObjectAttribute" Then
                            ' The values are taken by constructor position: argument 0 is the
                            ' control name and argument 1 is the second text. For
                            ' <LinkedObject("ck_sftp", "CheckBox")> on SFTP the result is
                            ' {"ck_sftp", "CheckBox"}.
                            objectName = attribute.ConstructorArguments(0).Value
                            objectProperty = attribute.ConstructorArguments(1).Value
                            Return {objectName, objectProperty}

                        End If
                    Next

                    ' Stops at the first property with the requested name, whether or not it
                    ' carried the attribute. A property found without the attribute falls through
                    ' to {"", ""}.
                    Exit For
                End If
            Next

        Catch ex As Exception
            myLog("Error in GetLinkedObject from ConfiguracioParametres: " & ex.ToString, True, True)
        End Try
        Return {"", ""}

    End Function

    ''' <summary>
    ''' Looks only at public instance properties of Me, keeps the last one with a matching name and
    ''' returns the second LinkedObject argument. It returns "" when no such property exists.
    ''' </summary>
    Public Function GetLinkedObjectType(ByVal PropName As String) As String
        Dim bValue
        ' Unlike GetLinkedObject, the property list comes from this class's own type rather than
        ' from Parametres. Building the list happens outside the Try, so a failure here is not
        ' caught by this method.
        Dim Var_PropList = Me.GetType().GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

        Try
            For Each prop In Var_PropList
                If prop.Name = PropName Then
                    bValue = prop
                End If
            Next

        Catch ex As Exception
            myLog("Error in GetLinkedObject from ConfiguracioParametres: " & ex.ToString, True, True)
        End Try
        ' bValue stays Nothing when no property matched or when the scan threw, so both cases
        ' return "".
        If IsNothing(bValue) Then Return ""

        Try
            For Each attribute In bValue.CustomAttributes
                If attribute.AttributeType.Name = "LinkedObjectAttribute" Then
                    ' Returns the second constructor argument as declared. For SFTP and SAGE50
                    ' this is "CheckBox", for DesactivarSEO it is "SEO", and for most linked
                    ' settings it is "". A property without the attribute reaches the final "".
                    Return attribute.ConstructorArguments(1).Value
                End If
            Next
        Catch ex As Exception
            myLog("Error in GetLinkedObject from ConfiguracioParametres: " & ex.ToString, True, True)
        End Try


        Return ""

    End Function

    ''' <summary>
    ''' Pattern used for the settings below: LinkedObject names the form control that SetProperty
    ''' mirrors the value into, while Category and Description from System.ComponentModel group and
    ''' label the property in a property grid. The bracketed name at the start of most descriptions
    ''' is plain text inside the description; no code here reads it. Iva_defecto is a String, so an
    ''' empty value stays "" and is written to TextBox14 as empty text.
    ''' </summary>
    <LinkedObject("TextBox14", "")>
    <Category("ImportarTodo"), Description("[Iva_defecto]")> Public Property Iva_defecto As String
    ''' <summary>
    ''' ComboBox-linked, so SetProperty writes the value to ComboBox1's SelectedValue; the stored
    ''' string is whatever text was passed in.
    ''' </summary>
    <LinkedObject("ComboBox1", "")>
    <Category("Combos"), Description("[TarifaTienda]Tarifa predeterminada de la tienda")> Public Property TarifaTienda As String
    <LinkedObject("TextBox1", "")>
    <Category("Textos"), Description("[TarifasExcluir]Subir todas excepto las tiendas:")> Public Property TarifasExcluir As String
    <LinkedObject("ComboBox9", "")>
    <Category("Combos"), Description("[TarifaPVPR]Tarifa PVPR (opcional)")> Public Property TarifaPVPR As String
    <LinkedObject("ComboBox14", "")>
    <Category("Combos"), Description("[TarifaReserva]Tarifa Reserva de producto (opcional)")> Public Property TarifaReserva As String
    <LinkedObject("TextBox91", "")>
    <Category("Textos"), Description("[TarifaReservaDesde]")> Public Property TarifaReservaDesde As String

    <LinkedObject("TextBox42", "")>
    <Category("Textos"), Description("[TextoCompraReserva]Texto 'Compre o reserve'")> Public Property TextoCompraReserva As String
    <LinkedObject("TextBox43", "")>
    <Category("Textos"), Description("[TextoCompra]Comprar producto")> Public Property TextoCompra As String
    <LinkedObject("TextBox44", "")>
    <Category("Textos"), Description("[TextoReserva]Reservar con entrega a cuenta")> Public Property TextoReserva As String

    <LinkedObject("ComboBox2", "")>
    <Category("Combos"), Description("[AlmacenTienda]Almacén Stock")> Public Property AlmacenTienda As String

    <LinkedObject("TextBox90", "")>
    <Category("Textos"), Description("[AlmacenesExcluir]")> Public Property AlmacenesExcluir As String

    ''' <summary>
    ''' The *Tiempo settings are Strings even though each is linked to a combo. Whatever text
    ''' arrives is stored unconverted, and the combo's SelectedValue receives that same text.
    ''' </summary>
    <LinkedObject("ComboBox12", "")>
    <Category("Combos"), Description("[StockTiempo]")> Public Property StockTiempo As String
    <LinkedObject("ComboBox44", "")>
    <Category("Combos"), Description("[TodoTiempo]")> Public Property TodoTiempo As String
    <LinkedObject("ComboBox43", "")>
    <Category("Combos"), Description("[PreciosTiempo]")> Public Property PreciosTiempo As String
    <LinkedObject("ComboBox66", "")>
    <Category("Combos"), Description("[FacturasTiempo]")> Public Property FacturasTiempo As String
    ''' <summary>
    ''' The first Boolean setting. An empty value becomes False before assignment, and CheckBox1's
    ''' Checked then receives that Boolean.
    ''' </summary>
    <LinkedObject("CheckBox1", "")>
    <Category("Parametros"), Description("[SubirSinStock]Subir también articulos sin stock -->")> Public Property SubirSinStock As Boolean
    <LinkedObject("CheckBox2", "")>
    <Category("Parametros"), Description("[SubirPreciosCero]Subir artículos con precio a cero ( Tarifa predet.)")> Public Property SubirPreciosCero As Boolean
    <LinkedObject("CheckBox26", "")>
    <Category("Parametros"), Description("[SubirTarifas]Subir todas excepto:")> Public Property SubirTarifas As Boolean
    <LinkedObject("CheckBox61", "")>
    <Category("Descuentos"), Description("[SubirDescuenCli]Subir precios especificos de clientes (solo  Prestashop 1.5. Lento)")> Public Property SubirDescuenCli As Boolean
    <LinkedObject("CheckBox61", "")>
    <Category("Descuentos"), Description("[SubirDtoGeneralCliente] Trasladar el descuento general cliente a todos los productos en prestashop ")> Public Property SubirDtoGeneralCliente As Boolean
    <LinkedObject("CheckBox61", "")>
    <Category("Descuentos"), Description("[SubirClienteLin_Dto] Trasladar el descuento cliente hacia prestashop de grupos o lin_dec los productos listados en el grupo ")> Public Property SubirClienteLin_Dto As Boolean
    ''' <summary>
    ''' The second LinkedObject argument is "" here, as on most settings; only GetLinkedObjectType
    ''' exposes that argument, and it does not affect SetProperty.
    ''' </summary>
    <LinkedObject("CheckBox97", "")>
    <Category("Descuentos"), Description("[SubirGruposLineas]Subir las lineas de descuento por grupos no por cliente (subir solo una tarifa)")> Public Property SubirGruposLineas As Boolean
    <LinkedObject("CheckBox98", "")>
    <Category("Parametros"), Description("[SubirPrioridadMarca]Descuento por marcas prioritario respecto descuentos de familias y subfamilias")> Public Property SubirPrioridadMarca As Boolean
    <LinkedObject("CheckBox28", "")>
    <Category("Descuentos"), Description("[NoSimularOferta]No simular ofertas comparando con PVPR")> Public Property NoSimularOferta As Boolean
    <LinkedObject("CheckBox29", "")>
    <Category("Parametros"), Description("[TallasColores]Trabajar con tallas y colores ( imagen=codigo articulo+'#'+nombre color.jpg)")> Public Property TallasColores As Boolean
    <LinkedObject("CheckBox64", "")>
    <Category("Parametros"), Description("[TallaColorPrecio]Permitir subir distintos precios por talla y color")> Public Property TallaColorPrecio As Boolean

    <LinkedObject("CheckBox31", "")>
    <Category("Categorias"), Description("[NoDesactivarCat]No desactivar categorias sin artículos")> Public Property NoDesactivarCat As Boolean
    <LinkedObject("CheckBox33", "")>
    <Category("Parametros"), Description("[NoMostrarBarras]No mostrar código de barras del artículo")> Public Property NoMostrarBarras As Boolean
    <LinkedObject("CheckBox43", "")>
    <Category("Imagenes"), Description("[MarcaAgua]Marca de agua en las imágenes (dominio tienda)")> Public Property MarcaAgua As Boolean

    <LinkedObject("CheckBox10", "")>
    <Category("Parametros"), Description("[RestarStockMin]Restar stock minimo del articulo del stock a subir")> Public Property RestarStockMin As Boolean

    <LinkedObject("CheckBox5", "")>
    <Category("Parametros"), Description("[PorDefectoNoPublicar]Por defecto no subir artículos (marcar campo adicional para subir. ) ")> Public Property PorDefectoNoPublicar As Boolean

    <LinkedObject("CheckBox54", "")>
    <Category("Parametros"), Description("[AsociarCliente]Asociar el pedido al cliente de Eurowin si existe")> Public Property AsociarCliente As Boolean

    <LinkedObject("CheckBox56", "")>
    <Category("Parametros"), Description("[AsociarCif]Asociar el pedido al cliente por CIF si no asocia por email")> Public Property AsociarCif As Boolean

    <LinkedObject("CheckBox7", "")>
    <Category("Imagenes"), Description("[NoSinImagen]No subir sin imagen")> Public Property NoSinImagen As Boolean

    <LinkedObject("CheckBox8", "")>
    <Category("Parametros"), Description("[MinimoUnidades]Usar unidades por caja del producto en EuroWin como unidad mínima de compra de Prestashop")> Public Property MinimoUnidades As Boolean
    <LinkedObject("CheckBox9", "")>
    <Category("Parametros"), Description("[Reservar]Permitir vender sin stock")> Public Property Reservar As Boolean
    <LinkedObject("CheckBox12", "")>
    <Category("Parametros"), Description("[NoActObserv]No actualizar Observacion ampliada")> Public Property NoActObserv As Boolean
    ''' <summary>
    ''' Has no LinkedObject attribute, so SetProperty sets only the property and leaves every
    ''' control alone; GetLinkedObject returns {"", ""} for it.
    ''' </summary>
    <Category("Imagenes"), Description("[NoSubirImagenes] No subir las imagenes en la carga de articulos")> Public Property NoSubirImagenes As Boolean
    <LinkedObject("CheckBox14", "")>
    <Category("Parametros"), Description("[NoBorrarProducto]No borrar productos que ya no suben.(Solo visible con URL directa)")> Public Property NoBorrarProducto As Boolean

    <LinkedObject("CheckBox72", "")>
    <Category("Parametros"), Description("[DesactivarProducto]Desactivar completamente el producto. Active=0. (imprescindible para módulos de exportación de datos)")> Public Property DesactivarProducto As Boolean

    <LinkedObject("CheckBox44", "")>
    <Category("Parametros"), Description("[NoBorrarMarcas]No borrar las marcas obsoletas, solo desactivar")> Public Property NoBorrarMarcas As Boolean

    <LinkedObject("CheckBox16", "")>
    <Category("Parametros"), Description("[NoAnadirReferencia]No añadir referencia del producto a la descripcion corta.")> Public Property NoAnadirReferencia As Boolean

    <LinkedObject("CheckBox17", "")>
    <Category("Parametros"), Description("[Minuscula]No pasar a minuscula las descripciones ni el nombre,caracteristicas, etc.")> Public Property Minuscula As Boolean

    <LinkedObject("CheckBox18", "")>
    <Category("Parametros"), Description("[SubirIframe]Subir <iframe> de multiples imagenes que comienzan por http:// al inicio de la observación en lugar de al final")> Public Property SubirIframe As Boolean

    <LinkedObject("CheckBox19", "")>
    <Category("Parametros"), Description("[ImportarCaract]Importar caractrísticas de producto")> Public Property ImportarCaract As Boolean

    <LinkedObject("CheckBox20", "")>
    <Category("Parametros"), Description("[ComparteCaract]Compartir valor de características entre productos si coinciden (para buscadores por facetas)")> Public Property ComparteCaract As Boolean

    <LinkedObject("CheckBox21", "")>
    <Category("Parametros"), Description("[ListasCaract]Logos caracteristicas con listas '<ul><li></li></ul>' en lugar de tablas")> Public Property ListasCaract As Boolean

    <LinkedObject("CheckBox22", "")>
    <Category("Parametros"), Description("[ForzarSubida]Forzar subida documentos asociados")> Public Property ForzarSubida As Boolean

    <LinkedObject("CheckBox23", "")>
    <Category("Parametros"), Description("[DocumentosAsoci]Subir documentos asociados")> Public Property DocumentosAsoci As Boolean

    <LinkedObject("CheckBox24", "")>
    <Category("Parametros"), Description("[SubirQR]Subir codigo QR a la web")> Public Property SubirQR As Boolean

    <LinkedObject("CheckBox25", "")>
    <Category("Parametros"), Description("[GenerarQR]Generar codigo QR en Eurowin")> Public Property GenerarQR As Boolean

    ''' <summary>
    ''' The connection settings are plain Strings. This class stores them without validation, so an
    ''' empty or malformed value is only noticed by whatever code builds the connection.
    ''' </summary>
    <LinkedObject("TextBox10", "")>
    <Category("MySql"), Description("[ServidorMysql]Servidor Mysql")> Public Property ServidorMysql As String

    <LinkedObject("TextBox11", "")>
    <Category("MySql"), Description("[UsuarioMysql]Usuario Mysql")> Public Property UsuarioMysql As String

    ''' <summary>
    ''' PasswordPropertyText(True) only makes a property grid show the value masked; the property
    ''' holds and returns the text as set.
    ''' </summary>
    <LinkedObject("TextBox12", "")>
    <Category("MySql"), Description("[PasswordMySql]Password Mysql"), PasswordPropertyText(True)> Public Property PasswordMySql As String

    <LinkedObject("TextBox16", "")>
    <Category("MySql"), Description("[BDMysql]BBDD mysql")> Public Property BDMysql As String

    <LinkedObject("TextBox3", "")>
    <Category("MySql"), Description("[PrefijoBDMysql]Prefijo tablas mysql")> Public Property PrefijoBDMysql As String

    ''' <summary>
    ''' Unlinked String; if it is never set it stays Nothing, and GetProperty returns Nothing for
    ''' it.
    ''' </summary>
    <Category("MySql"), Description("[mysqlcharset] Charset usado en la conexion con el mysql")> Public Property mysqlcharset As String


    <LinkedObject("CheckBox27", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcTxtNoDisp]No crear 'Txt no disponible'")> Public Property OpcTxtNoDisp As Boolean
    <LinkedObject("CheckBox39", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcTxtSiDisp]No crear 'Txt si disponible'")> Public Property OpcTxtSiDisp As Boolean
    <LinkedObject("CheckBox40", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcMetaTit]No crear 'Meta título'")> Public Property OpcMetaTit As Boolean
    <LinkedObject("CheckBox41", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcMetaDesc]No crear 'Meta descripción'")> Public Property OpcMetaDesc As Boolean
    <LinkedObject("CheckBox42", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcMetaKey]No crear 'Meta Keywords'")> Public Property OpcMetaKey As Boolean

    <LinkedObject("CheckBox73", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcNombre2]No crear 'Nombre2'")> Public Property OpcNombre2 As Boolean

    <LinkedObject("CheckBox76", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcPortesEsp]No crear 'Coste adicional portes'")> Public Property OpcPortesEsp As Boolean

    <LinkedObject("CheckBox45", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcNoVender]No crear 'No vender'")> Public Property OpcNoVender As Boolean

    <LinkedObject("CheckBox67", "")>
    <Category("Atributos y Caracteristicas"), Description("[OpcPublicar]No crear 'Publicar Prestashop'")> Public Property OpcPublicar As Boolean

    <LinkedObject("CheckBox6", "")>
    <Category("Atributos y Caracteristicas"), Description("[FechaEurowin]Utilizar la fecha de alta del producto de Eurowin")> Public Property FechaEurowin As Boolean

    ''' <summary>
    ''' Linked to ComboBox30, so a SetProperty call for this setting selects by value in that combo.
    ''' </summary>
    <LinkedObject("ComboBox30", "")>
    <Category("Combos"), Description("[TipoGrupo]Tipo de configuración (subidas y descargas)")> Public Property TipoGrupo As String

    <LinkedObject("CheckBox53", "")>
    <Category("Pedidos"), Description("[AltaCliente]Dar de alta los clientes al recibir los pedidos")> Public Property AltaCliente As Boolean

    <LinkedObject("ComboBox3", "")>
    <Category("Pedidos"), Description("[EmpresaDocumentos]Empresa stock-pedidos")> Public Property EmpresaDocumentos As String
    <LinkedObject("CheckBox3", "")>
    <Category("Pedidos"), Description("[NoRestarPedive]No restar pedidos de venta del stock")> Public Property NoRestarPedive As Boolean

    <LinkedObject("CheckBox4", "")>
    <Category("Pedidos"), Description("[NoSumarPedico]No sumar pedidos de compra al stock")> Public Property NoSumarPedico As Boolean
    <LinkedObject("ComboBox40", "")>
    <Category("Pedidos"), Description("[PedidosTiempo]")> Public Property PedidosTiempo As String

    <LinkedObject("ComboBox4", "")>
    <Category("Pedidos"), Description("[LetraPedidos]Serie para pedidos")> Public Property LetraPedidos As String
    <LinkedObject("ComboBox64", "")>
    <Category("Pedidos"), Description("[OperarioPedidos]Operario para pedidos")> Public Property OperarioPedidos As String
    <LinkedObject("TextBox100", "")>
    <Category("Pedidos"), Description("[ClientePedido]Cliente único para descarga del pedido")> Public Property ClientePedido As String
    <LinkedObject("TextBox54", "")>
    <Category("Pedidos"), Description("[ArtPortes]Artículo para portes")> Public Property ArtPortes As String
    ''' <summary>
    ''' Unlinked Boolean; an empty value still becomes False through the Boolean case in
    ''' SetProperty.
    ''' </summary>
    <Category("Pedidos"), Description("[DesgloseDtoEnDto1yDto2]. Sólo para S50. Si es verdadero, Al descargar el pedido para cada articulo busca en la lista de descuentos si hay un dto1 y dto2 compatible. Si encuentra una combinacion compatible inserta la linea del pedido usando el formato dto1 y dto2 en lugar de un unico valor de descuento.")> Public Property DesgloseDtoEnDto1yDto2 As Boolean

    ''' <summary>
    ''' DefaultValue only tells a property grid which value counts as the default; it does not
    ''' initialise the auto-implemented property, which stays Nothing until something assigns it.
    ''' </summary>
    <Category("Pedidos"), Description("[AccionInsertarPortes]Poner un 0 para no insertar portes, poner un 1 para insertar el articulo para portes del parametro [ArtPortes] y poner a 2 para entar portes en tabla portes-pdv(S50) "), DefaultValue(1)> Public Property AccionInsertarPortes As String

    ''' <summary>
    ''' Unlinked String that holds a code as text; no conversion or range check happens in this
    ''' class.
    ''' </summary>
    <Category("Pedidos"), Description("[TipoIvaPortesPedidos] Tipo de Iva definido en el Erp que se usa para los Portes de los pedidos")> Public Property TipoIvaPortesPedidos As String

    ''' <summary>
    ''' Stored as text, so "1", "2" and "" are all kept verbatim; interpreting them is left to the
    ''' code that reads this setting.
    ''' </summary>
    <Category("Pedidos"), Description("[TipoPortes_pedidos] Como se tratan los portes. Valor 1 son portes debidos, si se pone Valor 2 son portes pagados. Sin valor se trata como si fuera portes debidos")> Public Property TipoPortes_pedidos As String

    <LinkedObject("CheckBox47", "")>
    <Category("Pedidos"), Description("[NoEstados]Se pone a true, no se revisaran los pedidos ya transferidos y no cambia los estados del pedido al traspasar a albarán, factura y etiqueta de envio")> Public Property NoEstados As Boolean

    <LinkedObject("CheckBox57", "")>
    <Category("Pedidos"), Description("[AmpliDescrip]Usar ampliacion de definición del articulo como meta-descripción (max 250 carac.)")> Public Property AmpliDescrip As Boolean

    <LinkedObject("ComboBox65", "")>
    <Category("Pedidos"), Description("[DiasEntrega]Días de entrega del pedido de internet. Vacío, prioriza Eurowin.")> Public Property DiasEntrega As String

    <LinkedObject("CheckBox69", "")>
    <Category("Pedidos"), Description("[RepliPedido]Replicar pedido en otro Eurowin de otra configuración")> Public Property RepliPedido As Boolean

    <LinkedObject("CheckBox87", "")>
    <Category("Pedidos"), Description("[DescargaPresup]Descargar como presupuesto en lugar de pedido")> Public Property DescargaPresup As Boolean

    ''' <summary>
    ''' The control name here does not follow the TextBoxN/CheckBoxN numbering, but the search in
    ''' getmyObject matches any Name exactly as given.
    ''' </summary>
    <LinkedObject("CheckBox_SSL", "")>
    <Category("FTP"), Description("[SSL]SSL")> Public Property SSL As Boolean

    ''' <summary>
    ''' The "CheckBox" second argument is what GetLinkedObjectType returns for SFTP. SetProperty
    ''' ignores it and still chooses Checked from the control's runtime type.
    ''' </summary>
    <LinkedObject("ck_sftp", "CheckBox")>
    <Category("FTP"), Description("[SFTP]SFTP")> Public Property SFTP As Boolean

    ''' <summary>
    ''' The port is held as a String, so an empty value stays "" rather than becoming 0, and a
    ''' non-numeric entry is accepted here.
    ''' </summary>
    <LinkedObject("TextBox15", "")>
    <Category("FTP"), Description("[SFTPportNumber]Puerto SSHD")> Public Property SFTPportNumber As String
    <LinkedObject("TextBox104", "")>
    <Category("FTP"), Description("[SFTPprivateKey]")> Public Property SFTPprivateKey As String

    <LinkedObject("TextBox103", "")>
    <Category("FTP"), Description("[SFTPbasepath]Path")> Public Property SFTPbasepath As String
    ''' <summary>
    ''' Same "CheckBox" second argument as SFTP, so GetLinkedObjectType gives the same answer for
    ''' both.
    ''' </summary>
    <LinkedObject("ck_SAGE50", "CheckBox")>
    <Category("FTP"), Description("[SAGE50]SAGE50")> Public Property SAGE50 As Boolean

    <LinkedObject("CheckBox71", "")>
    <Category("SEO"), Description("[ReindexarPal]Forzar indexación de palabras de busqueda")> Public Property ReindexarPal As Boolean

    <LinkedObject("CheckBox74", "")>
    <Category("Parametros"), Description("[ComprobarEAN]Comprobar codigos EAN y calcular digito de control ")> Public Property ComprobarEAN As Boolean

    <LinkedObject("CheckBox13", "")>
    <Category("Pedidos"), Description("[ImportarPeso]Importar el peso del producto al descargar los pedidos")> Public Property ImportarPeso As Boolean
    <LinkedObject("CheckBox77", "")>
    <Category("Atributos y Caracteristicas"), Description("[EscandallosCero]Importar escandallos como atributos agrupados por subfamilia ( de los articulos con campo adicional 'Artículo montaje' marcado)")> Public Property EscandallosCero As Boolean

    ''' <summary>
    ''' The second argument "SEO" is not a control type; it only comes back from GetLinkedObjectType
    ''' and has no effect on which member SetProperty writes.
    ''' </summary>
    <LinkedObject("ck_DesactivarSEO", "SEO")>
    <Category("Parametros"), Description("[DesactivarSEO]Desactivar creación automática de Meta Keywords, Description y Title desde Obnovo")> Public Property DesactivarSEO As Boolean

    <LinkedObject("ck_caracteristicas_especial", "CheckBox")>
    <Category("Parametros"), Description("[CaracEspecial]Separar caraterísticas con |")> Public Property CaracEspecial As Boolean

    <LinkedObject("TextBox2", "")>
    <Category("FTP"), Description("[UrlInicialWeb]URL raiz de la  web de la tienda")> Public Property UrlInicialWeb As String

    <LinkedObject("TextBox29", "")>
    <Category("eMail"), Description("[EmailServer]Servidor de correo saliente")> Public Property EmailServer As String
    ''' <summary>
    ''' The outgoing port is a String linked to TextBox34, so SetProperty writes the text unchanged
    ''' and no numeric check is applied.
    ''' </summary>
    <LinkedObject("TextBox34", "")>
    <Category("eMail"), Description("[EmailPuerto]Puerto de salida (25)")> Public Property EmailPuerto As String
    <LinkedObject("TextBox30", "")>
    <Category("eMail"), Description("[EmailUser]Usuario")> Public Property EmailUser As String
    ''' <summary>
    ''' Masked only in a property grid; TextBox31 receives the value as ordinary Text through
    ''' SetProperty.
    ''' </summary>
    <LinkedObject("TextBox31", "")>
    <Category("eMail"), Description("[EmailPwd]Contraseña"), PasswordPropertyText(True)> Public Property EmailPwd As String
    <LinkedObject("TextBox32", "")>
    <Category("eMail"), Description("[EmailName]Nombre para mostrar")> Public Property EmailName As String
    <LinkedObject("TextBox33", "")>
    <Category("eMail"), Description("[Email]Direccion email")> Public Property Email As String
    <LinkedObject("CheckBox30", "")>
    <Category("eMail"), Description("[EmailEnviar]Activar envío de emails de cambio de estado")> Public Property EmailEnviar As Boolean

    <LinkedObject("TextBox53", "")>
    <Category("eMail"), Description("[EmailCabecera]Url logo cabecera email")> Public Property EmailCabecera As String

    <LinkedObject("TextBox55", "")>
    <Category("eMail"), Description("[EmailRespuesta]Emails de respuesta")> Public Property EmailRespuesta As String

    <LinkedObject("CheckBox84", "")>
    <Category("eMail"), Description("[EmailSSL]Usar SSL")> Public Property EmailSSL As Boolean

    ''' <summary>
    ''' This Boolean is grouped under the "Pedidos" category while the related address and server
    ''' settings below use another category, so a property grid shows them apart.
    ''' </summary>
    <LinkedObject("CheckBox58", "")>
    <Category("Pedidos"), Description("[EkomiActEmail]Enviar email a Ekomi cuando el pedido esté finalizado")> Public Property EkomiActEmail As Boolean
    <LinkedObject("TextBox69", "")>
    <Category("eKomi"), Description("[EkomiDestEmail]Direccion email destino")> Public Property EkomiDestEmail As String

    <LinkedObject("TextBox75", "")>
    <Category("eKomi"), Description("[EkomiEmailServer]Servidor de correo saliente")> Public Property EkomiEmailServer As String
    <LinkedObject("TextBox74", "")>
    <Category("eKomi"), Description("[EkomiEmailPuerto]Puerto de salida (25)")> Public Property EkomiEmailPuerto As String
    <LinkedObject("TextBox71", "")>
    <Category("eKomi"), Description("[EkomiEmailUser]Usuario")> Public Property EkomiEmailUser As String
    <LinkedObject("TextBox70", "")>
    <Category("eKomi"), Description("[EkomiEmailPwd]Contraseña"), PasswordPropertyText(True)> Public Property EkomiEmailPwd As String
    <LinkedObject("TextBox72", "")>
    <Category("eKomi"), Description("[EkomiEmailName]Nombre para mostrar")> Public Property EkomiEmailName As String
    <LinkedObject("TextBox73", "")>
    <Category("eKomi"), Description("[EkomiEmail]Direccion email de la cuenta")> Public Property EkomiEmail As String


    <LinkedObject("CheckBox79", "")>
    <Category("Precios"), Description("[EmailSubidaComp]Enviar email de confirmación de subida completa")> Public Property EmailSubidaComp As Boolean
    <LinkedObject("CheckBox81", "")>
    <Category("Precios"), Description("[EmailSubidaStock]Enviar email de confirmación de subida de stock")> Public Property EmailSubidaStock As Boolean
    <LinkedObject("CheckBox80", "")>
    <Category("Precios"), Description("[EmailSubidaPVP]Enviar email de confirmación de subida de PVP y destacados")> Public Property EmailSubidaPVP As Boolean
    <LinkedObject("CheckBox82", "")>
    <Category("Pedidos"), Description("[EmailDescargaPed]Enviar email si se descargan pedidos")> Public Property EmailDescargaPed As Boolean
    ''' <summary>
    ''' String linked to TextBox102; the value is stored as typed, with no splitting or address
    ''' validation in this class.
    ''' </summary>
    <LinkedObject("TextBox102", "")>
    <Category("eMail"), Description("[EmailConfirm]Emails Confirmacion:Direccion email destino")> Public Property EmailConfirm As String
    <LinkedObject("TextBox35", "")>
    <Category("ImportarTodo"), Description("[TxtMetaTitulo]")> Public Property TxtMetaTitulo As String
    <LinkedObject("TextBox36", "")>
    <Category("ImportarTodo"), Description("[TxtMetaKeywords]")> Public Property TxtMetaKeywords As String
    <LinkedObject("TextBox37", "")>
    <Category("ImportarTodo"), Description("[TxtMetaDescripcion]")> Public Property TxtMetaDescripcion As String
    <LinkedObject("TextBox58", "")>
    <Category("ImportarTodo"), Description("[Disponible]")> Public Property Disponible As String

    <LinkedObject("TextBox59", "")>
    <Category("ImportarTodo"), Description("[NoDisponible]")> Public Property NoDisponible As String
    <LinkedObject("TextBox92", "")>
    <Category("Imagenes"), Description("[LogoTienda]")> Public Property LogoTienda As String
    <LinkedObject("TextBox93", "")>
    <Category("FTP"), Description("[LogoTiendaFtp]")> Public Property LogoTiendaFtp As String

    <LinkedObject("TextBox64", "")>
    <Category("Imagenes"), Description("[ImagenDefProducto]")> Public Property ImagenDefProducto As String
    <LinkedObject("TextBox65", "")>
    <Category("Categorias"), Description("[ImagenDefCategoria] Establece la imagen por defecto que se añade a una categoria")> Public Property ImagenDefCategoria As String
    <LinkedObject("TextBox66", "")>
    <Category("Imagenes"), Description("[ImagenDefMarca]")> Public Property ImagenDefMarca As String

    <LinkedObject("TextBox76", "")>
    <Category("Cron"), Description("[CronBusqueda]")> Public Property CronBusqueda As String

    <LinkedObject("CheckBox15", "")>
    <Category("Idiomas"), Description("[IdiomasSubir]Activar subida de otros idiomas")> Public Property IdiomasSubir As Boolean

    ''' <summary>
    ''' Unlinked path setting; this class does not check that the folder exists or is reachable.
    ''' </summary>
    <Category("Facturas"), Description("[CarpetaFacturas] Path completo dónde encontrar las facturas. Si es un path UNC vigilar que el usuario que ejecute las tareas tenga acceso")> Public Property CarpetaFacturas As String

    <Category("Facturas"), Description("[subirfacturas] Subir las facturas que se pongan en el path o no")> Public Property SubirFacturas As Boolean

    <Category("ImportarTodo"), Description("[BuscaCaract]")> Public Property BuscaCaract As String
    ''' <summary>
    ''' Unlinked Boolean; SetProperty with "" stores False here, which by the description selects
    ''' reuse of the lowest free number.
    ''' </summary>
    <Category("ImportarTodo"), Description("[NoReusarIdClientes] Si se pone a Verdadero, cogera el numero más alto disponible para crear un nuevo cliente. Si es Falso, intenta siempre utilizar el numero de cliente más bajo que no esté ocupado, reutilizando los números de clientes que no existan")> Public Property NoReusarIdClientes As Boolean
    <Category("Otros"), Description("[Licencia]")> Public Property Licencia As String
    <Category("Otros"), Description("[BuscaKey]")> Public Property BuscaKey As String
    <Category("ImportarTodo"), Description("[GrupoEmpresa]")> Public Property GrupoEmpresa As String
    <Category("Pedidos"), Description("[DescargaCodigoAmazon] Pone el numero de pedido amazon de la tabla _marketplace_orders. Usar solo  si tiene el modulo Amazon instalado en Prestashop")> Public Property DescargaCodigoAmazon As Boolean

    <Category("Pedidos"), Description("[almacenbase] Almacen  usado al entrar los pedidos en el ERP]")> Public Property almacenbase As String
    <Category("Pedidos"), Description("[vendedorbase] Vendedor  usado al entrar los pedidos en el ERP]")> Public Property vendedorbase As String

    <Category("Pedidos"), Description("[EW_insertarmultica2] controla para pedidos de amazon si se insertan los multicampos o no. mycampo=022 fijo]")> Public Property EW_insertarmultica2 As Boolean
    <Category("Pedidos"), Description("[EW_Campoadicional_multicam] Se usa para al crear articulo talla y color encontrado en la descarga de pedidos se inserta en la tabla multicam los valores fijos de este string. insert into  multicam  ([FICHERO],[CODIGO],[CAMPO],[VALOR],[VISTA]) VALUES ({EW_Campoadicional_multicam})")> Public Property EW_Campoadicional_multicam As String

    <Category("Pedidos"), Description("[EW_Campoadicional_multica2]  Se usa para al crear articulo talla y color encontrado en la descarga de pedidos se inserta en la tabla multica2 los valores fijos de este string. insert into  multicam  ([FICHERO],[CODIGO],[CAMPO],[VALOR],[VISTA]) VALUES ({EW_Campoadicional_multica2})")> Public Property EW_Campoadicional_multica2 As String

    <Category("Pedidos"), Description("[EW_Campoadicional_multica3]  Se usa para al crear articulo talla y color encontrado en la descarga de pedidos se inserta en la tabla multica3 los valores fijos de este string. insert into  multicam  ([FICHERO],[CODIGO],[CAMPO],[VALOR],[VISTA]) VALUES ({EW_Campoadicional_multica3})")> Public Property EW_Campoadicional_multica3 As String

    <Category("Pedidos"), Description("[SustituirObs]")> Public Property SustituirObs As Boolean

    ''' <summary>
    ''' Unlinked String; an unset prefix stays Nothing, not "", until SetProperty or an assignment
    ''' gives it a value.
    ''' </summary>
    <Category("Pedidos"), Description("Prefijo para los numeros de pedido")> Public Property prefijoPedidos As String

    <Category("Pedidos"), Description("Longitud maxima de las lineas de pedido")> Public Property LongMaxLinPedido As String


    <Category("Pedidos"), Description("Solo una linea para la descripcion. Si es más larga que la longitud máxima, se corta.")> Public Property Desc1Linea As Boolean

    ''' <summary>
    ''' Only the text is stored; nothing here limits it to one character.
    ''' </summary>
    <Category("Pedidos"), Description("Rellena entre el prefijo y el id con este caracter. se recomienda usar el espacio o ceros")> Public Property prefijoPedidosFillerChar As String

    <Category("FTP"), Description("[CarpetaFtpECommerce]")> Public Property CarpetaFtpECommerce As String
    <Category("FTP"), Description("[UsuarioFtpECommerce]")> Public Property UsuarioFtpECommerce As String
    ''' <summary>
    ''' Masked in a property grid, but unlinked, so SetProperty updates no control for it.
    ''' </summary>
    <Category("FTP"), Description("[PwdFtpECommerce]"), PasswordPropertyText(True)> Public Property PwdFtpECommerce As String
    <Category("Textos"), Description("[FamiliasEurowin]")> Public Property FamiliasEurowin As String

    <Category("IceCAT"), Description("[IcecatCambNombre]")> Public Property IcecatCambNombre As Boolean
    <Category("IceCAT"), Description("[IcecatQuitarBaja]")> Public Property IcecatQuitarBaja As Boolean
    <Category("IceCAT"), Description("[IcecatSoloStock]")> Public Property IcecatSoloStock As Boolean
    <Category("IceCAT"), Description("[IcecatOpen]")> Public Property IcecatOpen As Boolean
    <Category("IceCAT"), Description("[IcecatPassWord]"), PasswordPropertyText(True)> Public Property IcecatPassWord As String
    <Category("IceCAT"), Description("[IcecatUsuario]")> Public Property IcecatUsuario As String
    <Category("IceCAT"), Description("[IcecatFull]")> Public Property IcecatFull As Boolean
    <Category("ImportarTodo"), Description("[privateKey]")> Public Property privateKey As String

    <Category("Imagenes"), Description("[ImgRapidas]")> Public Property ImgRapidas As Boolean
    <Category("Imagenes"), Description("[noBorrarImagenes] No borra las imagenes en Prestashop si existen o no estan en local")> Public Property noBorrarImagenes As Boolean

    <Category("Categorias"), Description("[CategoriaNovedades] Designa la categoria dónde se añaden los productos que son novedad. Si se deja vacio no tiene efecto, si se pone el texto debe corresponder a una categoria existente en Prestashop .")> Public Property CategoriaNovedades As String

    ''' <summary>
    ''' The settings in this category have no LinkedObject attribute except the two below, so only
    ''' those two are mirrored into controls.
    ''' </summary>
    <Category("Dropship"), Description("Servidor de Techdata de donde descargar los ficheros ZIP ")> Public Property Techdata_servidor As String
    <Category("Dropship"), Description("Usuario FTP proporcionado por Techdata de donde descargar los ficheros ZIP ")> Public Property Techdata_usuario As String
    <Category("Dropship"), Description("Password FTP proporcionado por Techdata de donde descargar los ficheros ZIP ")> Public Property Techdata_pwd As String
    <Category("Dropship"), Description("Carpeta local dónde descargar los datos del FTP y descomprimir el ZIP ")> Public Property Techdata_carpetalocal As String
    ''' <summary>
    ''' Linked to CheckBox_Dropship, so SetProperty updates its Checked state.
    ''' </summary>
    <LinkedObject("CheckBox_Dropship", "")>
    <Category("Dropship"), Description("Activar o desactivar el uso de la tabla dropship para Prestashop")> Public Property UseDropShipForPrestashop As Boolean
    ''' <summary>
    ''' Linked to TextBox_DropshipTable; the table name is stored and shown as plain text.
    ''' </summary>
    <LinkedObject("TextBox_DropshipTable", "")>
    <Category("Dropship"), Description("Tabla de donde se sacan los datos para subir articulos dropship a Prestashop")> Public Property TablaDropshipParaPrestashop As String

    <Category("Amazon"), Description("Codigo de la empresa que se usa para insertar el pedido (i.e WF) ")> Public Property AMAZON_EmpresaPedidos As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_NombreTablaCabeceras As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_NombreTablaLineas As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_TablaCabecerasPedidoCompra As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_TablaDetallesPedidoCompra As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_miUsuario As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_SeriePedidos As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_ClienteBase As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_UsarArtBase As Boolean
    ''' <summary>
    ''' The only setting in its category with a LinkedObject attribute; the neighbouring settings
    ''' change only the property.
    ''' </summary>
    <LinkedObject("CheckBox88", "")>
    <Category("Amazon"), Description(" ")> Public Property AMAZON_ivaincluidoprecio As Boolean
    <Category("Amazon"), Description(" ")> Public Property AMAZON_UsarClienteBase As Boolean
    <Category("Amazon"), Description(" ")> Public Property AMAZON_ArticuloBase As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_miMargen As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_miPrecioMinimo As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_StockMin As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_miIva As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_LlistaDropshipActius As String
    <Category("Amazon"), Description(" ")> Public Property AMAZON_LListaMagatzemsERPActius As String
    <Category("Amazon"), Description("Indica si se debe enviar un email despues de la subida con los resultados de la misma")> Public Property EmailResultadosAmazon As Boolean
    ''' <summary>
    ''' Stored as a single String; splitting on commas, as the description mentions, is not done in
    ''' this class.
    ''' </summary>
    <Category("Amazon"), Description("A que direccion de email se debe enviar el email. Admite multiples email separados por coma")> Public Property EmailResultadosAmazonTo As String
    <Category("Amazon"), Description("[AMAZON_SellerId] Identificador de vendedor (Merchant) del servicio de feeds de Amazon")> Public Property AMAZON_SellerId As String
    <Category("Amazon"), Description("[AMAZON_MarketplaceId] Marketplace de Amazon donde se suben los productos. Vacio: Amazon.es (A1RKKUPIHCS9HS)")> Public Property AMAZON_MarketplaceId As String
    <Category("Amazon"), Description("[AMAZON_AccessKey] Clave de acceso (AWSAccessKeyId) del servicio de feeds de Amazon")> Public Property AMAZON_AccessKey As String
    ''' <summary>
    ''' Masked only in a property grid; reading the property through GetProperty returns the
    ''' unmasked text.
    ''' </summary>
    <Category("Amazon"), Description("[AMAZON_SecretKey] Clave secreta con la que se firman las llamadas al servicio de feeds de Amazon"), PasswordPropertyText(True)> Public Property AMAZON_SecretKey As String
    <Category("Amazon"), Description("[AMAZON_RainforestApiKey] Clave de la API de Rainforest para leer los datos de producto de Amazon"), PasswordPropertyText(True)> Public Property AMAZON_RainforestApiKey As String

    <Category("ImportarTodo"), Description(" ")> Public Property id_product_attribute As String
    <Category("ImportarTodo"), Description(" ")> Public Property id_shop As String
    <Category("ImportarTodo"), Description(" ")> Public Property id_shop_group As String
    <Category("ImportarTodo"), Description(" ")> Public Property depends_on_stock As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaImagen As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaOpcImagen As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaOpcTexto As String
    ''' <summary>
    ''' The watermark position and size settings are Strings, so an empty value stays "" rather than
    ''' becoming 0, and no numeric check is made here.
    ''' </summary>
    <Category("Imagenes"), Description(" ")> Public Property MAguaPosicionX As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaPosicionY As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTamanoX As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTamanoY As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTexto As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoColor As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoFont As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoSize As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoStyle As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoX As String
    <Category("Imagenes"), Description(" ")> Public Property MAguaTextoY As String
    <Category("Otros"), Description("NoFechaEntrega ")> Public Property NoFechaEntrega As String
    <Category("Otros"), Description("NoIframe ")> Public Property NoIframe As String
    <Category("Otros"), Description("MenuAvanzado ")> Public Property MenuAvanzado As String
    ''' <summary>
    ''' Unlinked Boolean; SetProperty converts text such as "True" by late binding and turns "" into
    ''' False.
    ''' </summary>
    <Category("Otros"), Description("Activa el menu MultiIdioma ")> Public Property MultiIdi As Boolean
    <Category("IceCAT"), Description("Activa la pestaña Icecat ")> Public Property icecat As Boolean
    <Category("Otros"), Description("Password que se utiliza al crear un cliente nuevo en Prestashop cuando se importa del ERP ")> Public Property ClientDefPwd As String
    <Category("Descuentos"), Description("No tiene en cuenta los descuentos de un cliente particular en el ERP y no los sube al eCommerce.  ")> Public Property NoDescuentosClientes As Boolean

    <Category("Atributos y Caracteristicas"), Description("No borrar caracteristicas aunque existan manualmente")> Public Property NoBorrarCaracteristicas As Boolean

    <Category("Atributos y Caracteristicas"), Description("No borrar atributos aunque existan manualmente")> Public Property NoBorrarAtributos As Boolean

    ''' <summary>
    ''' Unlinked Boolean; its effect on attributes is decided by code elsewhere, and this class only
    ''' stores the flag.
    ''' </summary>
    <Category("Atributos y Caracteristicas"), Description("Si es  True, no se borran atributos. Obnovo controla los atributos 1,2,3 y no toca el resto. Si es False, obnovo borra todos los atributos existentes y solo deja los suyos.")> Public Property NoBorrarAtributosObsoletos As Boolean

    <Category("FTP"), Description(" ")> Public Property FtpPasiva As String

    <Category("ImportarTodo"), Description("Se salta la revision de los directorios en importar Todo para acelerar el proceso. Poner a True solo si se ha indicado por el administrador ")> Public Property NoRevisarDirectoriosImagenes As Boolean

    <Category("ImportarTodo"), Description("Se salta la revision de los archivos de imagenes en importar Todo para acelerar el proceso. Poner a True solo si se ha indicado por el administrador ")> Public Property NoRevisarArchivosImagenes As Boolean

    <Category("ImportarTodo"), Description("Se salta chequeo entre E-Commerce y el ERP de los Id de los productos. Usar con cuidado o puede acabar insertando datos en el producto equivocado")> Public Property NoRelacionarArticulos As Boolean

    <Category("ImportarTodo"), Description("Se salta el calculo de stock inicial para acelerar importarTodo. Usar con cuidado o stocks pueden quedar mal")> Public Property NoCalcularSubirStockInicio As Boolean

    <Category("ImportarTodo"), Description("Se salta validacion que hay muchos menos productos de carga que antes, para subidas mas restringuidas")> Public Property NoValidarArticulosQueSubiran As Boolean
    <Category("ImportarTodo"), Description("Se salta todo lo posible para importar solo articulos")> Public Property ImportarTodoMinimo As Boolean
    ''' <summary>
    ''' The default the description lists is not applied by this class: if nothing assigns this
    ''' property it stays Nothing.
    ''' </summary>
    <Category("ImportarTodo"), Description("Se importan los campos descritos en esta variable desde el ERP al eShop. Si no se quiere importar nada poner el valor '0'. Por defecto, si el campo esta vacio, el valor es #A0:meta_titulo;#A1:meta_keywords;#A2:meta_descripcion;@#@:destacado;#@#:TextoDisponible;##@:TextoNoDisponible;#@@:pesoprestashop;##$:No_Boton_Venta;#A5:montaje ")> Public Property ImportarCamposAdicionales As String
    <Category("ImportarTodo"), Description("Directorio donde se guardan las imagenes por defecto. Se busca la imagen en directorio dado y si no tiene en el directorio por defecto. Se necesita si es un S50 que no guarda el path con el archivo. opcional en otros ERP")> Public Property CarpetaPredetImagenes As String
    ''' <summary>
    ''' Held as text; nothing here enforces the 0 to 1 range from the description or converts the
    ''' value to a number.
    ''' </summary>
    <Category("Descuentos"), Description("Marca is a partir de este porcentaje se pone el banner de OFERTA en prestashop. Valores entre 0 y 1. Vacio se desactiva.")> Public Property PorcentajeDtoMarcarOferta As String
    <Category("Descuentos"), Description("El entrar los precios especiales de tallas y colores y de productos con multitarifa lo hace como DTO (sale el banner oferta en prestashop) o como precio total (no sale banner oferta en prestashop).")> Public Property PrecioEspecialComoOferta As Boolean
    <Category("ImportarTodo"), Description("Si es false, el minimal_quantity se actualiza con el valor de unidades por caja (unicaja) del ERP. Si es True, no actualiza minimal quantity y es el prestashop quien lo controla")> Public Property NoUpdtMinQty As Boolean
    ''' <summary>
    ''' The charge and threshold settings in this and the next category are Strings, so amounts are
    ''' stored exactly as entered and any numeric parsing happens where they are read.
    ''' </summary>
    <Category("infortisa"), Description("carrec pedido minimo")> Public Property infortisa_cargo_pedido_minimo As String
    <Category("infortisa"), Description("threshold pedido minimo, valor a partir del cual no se aplica el cargo por pedido minimo")> Public Property infortisa_threshold_pedido_minimo As String
    <Category("infortisa"), Description("carrec fixe")> Public Property infortisa_transporte_feeFijo As String
    <Category("infortisa"), Description("cost de transport variable en funció de l’import de la comanda ")> Public Property infortisa_transporte_feeVariable As String

    <Category("techdata"), Description("càrrec de 3€ per comanda per `pedido mínimo`")> Public Property techdata_transporte_feeFijo As String
    <Category("techdata"), Description("cost de transport variable en funció de l’import de la comanda ")> Public Property techdata_transporte_feeVariable As String
    <Category("techdata"), Description("carrec pedido minimo")> Public Property techdata_cargo_pedido_minimo As String
    <Category("techdata"), Description("threshold pedido minimo, valor a partir del cual no se aplica el cargo por pedido minimo")> Public Property techdata_threshold_pedido_minimo As String

    <Category("Facturas"), Description("[EmailDefault] Email predefinido para enviar facturas")> Public Property EmailDefault As String
    <Category("Facturas"), Description("[PrefijoFactura] Establece el prefijo que se usa en las Facturas del ERP")> Public Property PrefijoFactura As String
    ''' <summary>
    ''' Unlinked Boolean like the settings around it; SetProperty with "" stores False, which leaves
    ''' this option off.
    ''' </summary>
    <Category("Categorias"), Description("[InsertarCategoriasEnMenu] Si se establece Verdadero, los menus de prestashop se gestionan desde el Obnovo. Las categorias [M] se añaden al menu estándard de prestashop para que aparezcan en la barra de menus.")> Public Property InsertarCategoriasEnMenu As Boolean

End Class
