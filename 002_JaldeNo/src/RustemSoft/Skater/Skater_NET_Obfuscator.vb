' Declares an attribute for assemblies and classes. Its constructor sets the public string script
' to two settings-file entries, separated by "<#>", each starting with a directory placeholder.
Namespace RustemSoft.Skater
    ' <SKATER_NET_OBFUSCATOR-GENERATED>
    <AttributeUsage(AttributeTargets.Assembly Or AttributeTargets.Class)> _
    Public Class Skater_NET_Obfuscator
        Inherits Attribute
        Public Sub New()
            script = "SkaterNetObfuscatorSettingsScript= %USER_DEFINED_DIRECTORY%\User Files\RustemSoft\Skater .NET Obfuscator\settings/Temporary Settings File.ssk <#> SkaterNetObfuscatorSettingsScript= %PROJECT_DIRECTORY%/project.ssk"
        End Sub
    
        Public script As String
    End Class
End Namespace
' </SKATER_NET_OBFUSCATOR-GENERATED>
