Imports System

Imports Sydadex.Framework.Reflection


Namespace Repositorio

    ''' <summary>
    ''' Paletas de colores preparadas en la presentación
    ''' </summary>
    Public Enum TipoPaletasColores
        ''' <summary>
        ''' Ninguno, shown as the default, is last (6). An unset value is Azul, which is 0.
        ''' </summary>
        <AttEnumDescripcion("Azul")> _
        Azul

        <AttEnumDescripcion("Plata")> _
        Plata

        <AttEnumDescripcion("Negro")> _
        Negro

        <AttEnumDescripcion("Azul brillo")> _
        AzulBrillo

        <AttEnumDescripcion("Plata brillo")> _
        PlataBrillo

        <AttEnumDescripcion("Negro brillo")> _
        NegroBrillo

        ''' <summary>
        ''' Adding a palette above Ninguno changes its value.
        ''' </summary>
        <AttEnumDescripcion("(predeterminado)")> _
        Ninguno
    End Enum

    ''' <summary>
    ''' Tipos de frecuencia para el servicio de Sydadex
    ''' </summary>
    ''' <remarks>La descripción da el tipo a usar en páginas Aspx</remarks>
    Public Enum TiposFrecuencia

        ''' <summary>
        ''' Values follow the order of declaration, not the length of the period: Semanal is 0,
        ''' Diario 1, SoloUnaVez 2 and Mensual 3.
        ''' </summary>
        <AttEnumDescripcion("Semanalmente")> _
        Semanal

        <AttEnumDescripcion("Diariamente")> _
        Diario

        <AttEnumDescripcion("Sólo una vez")> _
        SoloUnaVez

        <AttEnumDescripcion("Mensualmente")> _
        Mensual
    End Enum


    ''' <summary>
    ''' Tipos de usuario
    ''' </summary>
    Public Enum TiposUsuario
        'Usuario restringido
        Usuario

        'Diseñador
        Disenador

        'Administrador de informes
        Administrador
    End Enum
End Namespace
