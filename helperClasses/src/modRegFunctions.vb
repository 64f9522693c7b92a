Namespace Global.RegHelper
    ''' <summary>
    ''' Registry hive codes of the licence dialogs; the values are helperClasses.commLib's prREG_* codes,
    ''' so a hive passes straight to commLib.RegValueWrite.
    ''' </summary>
    Public Module modRegFunctions

        Public Enum RegistryHives As Integer
            HKEY_CLASSES_ROOT = helperClasses.commLib.prREG_CLASS_ROOT
            HKEY_CURRENT_USER = helperClasses.commLib.prREG_CURRENT_USER
            HKEY_LOCAL_MACHINE = helperClasses.commLib.prREG_LOCAL_MACHINE
            HKEY_USERS = helperClasses.commLib.prREG_USERS
            HKEY_CURRENT_CONFIG = helperClasses.commLib.prREG_CURRENT_CONFIG
        End Enum

    End Module
End Namespace
