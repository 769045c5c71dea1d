' Maps internal service names to production endpoint addresses for two families of web services,
' the conVwe and conRdc groups, with the conVwe group split into Key-suffixed and plain variants.
' A caller passes one of the conServiceNameIntern constants to mtdURLProductieGet and gets back
' the matching production constant. A name the Select does not list yields an empty string rather
' than an error. Acceptance addresses are declared beside each production set, but the lookup
' never returns them.
Option Strict On
Option Explicit On 

Class clsProductieURLWaardes
	''' <summary>
	''' The Key-suffixed names form their own set, separate from the plain VweApk-style names below,
	''' and resolve to a different host than those plain names.
	''' </summary>
	Public Const conServiceNameInternVweApkKey As String = "VweApkKey"
	Public Const conServiceNameInternVweNapKey As String = "VweNapKey"
	Public Const conServiceNameInternVweOradKey As String = "VweOradKey"
	Public Const conServiceNameInternVweOrbKey As String = "VweOrbKey"
	Public Const conServiceNameInternVweOrehKey As String = "VweOrehKey"
	Public Const conServiceNameInternVweRvKey As String = "VweRvKey"
	Public Const conServiceNameInternVweTviKey As String = "VweTviKey"
	Public Const conServiceNameInternVweOkrKey As String = "VweOkrKey"

	''' <summary>
	''' These acceptance addresses for the Key set are declared for reference only, since
	''' mtdURLProductieGet does not return any of them.
	''' </summary>
	Public Const conVweAccApkKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsAPK/wsAPK.asmx"
	Public Const conVweAccNapKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsNAP/wsnap.asmx"
	Public Const conVweAccOradKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsORAD/wsORAD.asmx"
	Public Const conVweAccOrbKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsORB/wsORB.asmx"
	Public Const conVweAccOrehKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsOREH/wsOREH.asmx"
	Public Const conVweAccRvKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsRV/wsRV.asmx"
	Public Const conVweAccTviKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsTVI/wsTVI.asmx"
	Public Const conVweAccOkrKey As String = "https://acceptatie-xmlmode-easy.vwe.nl/wsOKR/wsOKR.asmx"

	''' <summary>
	''' These are the production counterparts of the Key set, and each Key name resolves to the
	''' constant in the same position here.
	''' </summary>
	Public Const conVweProdApkKey As String = "https://xmlmode-easy.vwe.nl/wsAPK/wsAPK.asmx"
	Public Const conVweProdNapKey As String = "https://xmlmode-easy.vwe.nl/wsNAP/wsnap.asmx"
	Public Const conVweProdOradKey As String = "https://xmlmode-easy.vwe.nl/wsORAD/wsORAD.asmx"
	Public Const conVweProdOrbKey As String = "https://xmlmode-easy.vwe.nl/wsORB/wsORB.asmx"
	Public Const conVweProdOrehKey As String = "https://xmlmode-easy.vwe.nl/wsOREH/wsOREH.asmx"
	Public Const conVweProdRvKey As String = "https://xmlmode-easy.vwe.nl/wsRV/wsRV.asmx"
	Public Const conVweProdTviKey As String = "https://xmlmode-easy.vwe.nl/wsTVI/wsTVI.asmx"
	Public Const conVweProdOkrKey As String = "https://xmlmode-easy.vwe.nl/wsOKR/wsOKR.asmx"

	''' <summary>
	''' This plain-named set has the same eight services as the Key set, so a caller picks the host
	''' family by choosing the name with or without the Key suffix.
	''' </summary>
	Public Const conServiceNameInternVweApk As String = "VweApk"
	Public Const conServiceNameInternVweNap As String = "VweNap"
	Public Const conServiceNameInternVweOrad As String = "VweOrad"
	Public Const conServiceNameInternVweOrb As String = "VweOrb"
	Public Const conServiceNameInternVweOreh As String = "VweOreh"
	Public Const conServiceNameInternVweRv As String = "VweRv"
	Public Const conServiceNameInternVweTvi As String = "VweTvi"
	Public Const conServiceNameInternVweOkr As String = "VweOkr"

	''' <summary>
	''' No method in this class returns these acceptance addresses for the plain set.
	''' </summary>
	Public Const conVweAccApk As String = "https://acceptatie-xmlmode.vwe.nl/wsAPK/wsAPK.asmx"
	Public Const conVweAccNap As String = "https://acceptatie-xmlmode.vwe.nl/wsNAP/wsnap.asmx"
	Public Const conVweAccOrad As String = "https://acceptatie-xmlmode.vwe.nl/wsORAD/wsORAD.asmx"
	Public Const conVweAccOrb As String = "https://acceptatie-xmlmode.vwe.nl/wsORB/wsORB.asmx"
	Public Const conVweAccOreh As String = "https://acceptatie-xmlmode.vwe.nl/wsOREH/wsOREH.asmx"
	Public Const conVweAccRv As String = "https://acceptatie-xmlmode.vwe.nl/wsRV/wsRV.asmx"
	Public Const conVweAccTvi As String = "https://acceptatie-xmlmode.vwe.nl/wsTVI/wsTVI.asmx"
	Public Const conVweAccOkr As String = "https://acceptatie-xmlmode.vwe.nl/wsOKR/wsOKR.asmx"

	''' <summary>
	''' These production addresses are what the lookup returns for the plain VweApk through VweOkr
	''' names.
	''' </summary>
	Public Const conVweProdApk As String = "https://xmlmode.vwe.nl/wsAPK/wsAPK.asmx"
	Public Const conVweProdNap As String = "https://xmlmode.vwe.nl/wsNAP/wsnap.asmx"
	Public Const conVweProdOrad As String = "https://xmlmode.vwe.nl/wsORAD/wsORAD.asmx"
	Public Const conVweProdOrb As String = "https://xmlmode.vwe.nl/wsORB/wsORB.asmx"
	Public Const conVweProdOreh As String = "https://xmlmode.vwe.nl/wsOREH/wsOREH.asmx"
	Public Const conVweProdRv As String = "https://xmlmode.vwe.nl/wsRV/wsRV.asmx"
	Public Const conVweProdTvi As String = "https://xmlmode.vwe.nl/wsTVI/wsTVI.asmx"
	Public Const conVweProdOkr As String = "https://xmlmode.vwe.nl/wsOKR/wsOKR.asmx"

	''' <summary>
	''' Of these ten names, only eight have a case in mtdURLProductieGet. RdcBpm and RdcDvs fall
	''' through the Select, so looking them up returns "".
	''' </summary>
	Public Const conServiceNameInternRdcApk As String = "RdcApk"
	Public Const conServiceNameInternRdcNap As String = "RdcNap"
	Public Const conServiceNameInternRdcOrx As String = "RdcOrx"
	Public Const conServiceNameInternRdcTvi As String = "RdcTvi"
	Public Const conServiceNameInternRdcVtsXml As String = "RdcVtsXml"
	Public Const conServiceNameInternRdcOkrXml As String = "RdcOkrXml"
	Public Const conServiceNameInternRdcWw As String = "RdcWw"
	Public Const conServiceNameInternRdcBpm As String = "RdcBpm"
	Public Const conServiceNameInternRdcDvs As String = "RdcDvs"
	Public Const conServiceNameInternRdcEki As String = "RdcEki"

	''' <summary>
	''' Each production constant below differs from its acceptance twin here only by the trailing
	''' acc segment. The lookup never returns these acceptance addresses.
	''' </summary>
	Public Const conRdcAccNap As String = "https://services.rdc.nl/nap/2.0/acc"
	Public Const conRdcAccApk As String = "https://rdwservices.rdc.nl/apk/1.0/acc"
	Public Const conRdcAccBpm As String = "https://services.rdc.nl/bmp/1.0/acc"
	Public Const conRdcAccDvs As String = "https://services.rdc.nl/dvs/1.0/acc"
	Public Const conRdcAccOrx As String = "https://rdwservices.rdc.nl/orx/2.1/acc"
	Public Const conRdcAccTvi As String = "https://services.rdc.nl/tvi/1.0/acc"
	Public Const conRdcAccVtsXml As String = "https://services.rdc.nl/voertuigscan/2.0/acc"
	Public Const conRdcAccOkrXml As String = "https://rdwservices.rdc.nl/okr/2.1/acc"
	Public Const conRdcAccWw As String = "https://services.rdc.nl/ww/1.0/acc"
    Public Const conRdcAccEki As String = "https://rdwservices.rdc.nl/eki/2.1/acc"

    Public Const conRdcProdNap As String = "https://services.rdc.nl/nap/2.0"
	Public Const conRdcProdApk As String = "https://rdwservices.rdc.nl/apk/1.0"
	''' <summary>
	''' The lookup does not reference this constant, because RdcApk resolves to conRdcProdApk.
	''' </summary>
	Public Const conRdcProdApk2 As String = "https://rdwservices.rdc.nl/eki/2.0"
	Public Const conRdcProdBpm As String = "https://services.rdc.nl/bmp/1.0"
	Public Const conRdcProdDvs As String = "https://services.rdc.nl/dvs/1.0"
	Public Const conRdcProdOrx As String = "https://rdwservices.rdc.nl/orx/2.1"
	Public Const conRdcProdTvi As String = "https://services.rdc.nl/tvi/1.0"
	Public Const conRdcProdVtsXml As String = "https://services.rdc.nl/voertuigscan/2.0"
	Public Const conRdcProdOkrXml As String = "https://rdwservices.rdc.nl/okr/2.1"
	Public Const conRdcProdWw As String = "https://services.rdc.nl/ww/1.0"
    Public Const conRdcProdEki As String = "https://rdwservices.rdc.nl/eki/2.1"

    ''' <summary>
    ''' Resolves a service name by exact string match and returns the production address from the
    ''' first case that matches. For example, "VweApkKey" gives conVweProdApkKey, while "VweApk"
    ''' gives conVweProdApk. Nothing or an unlisted name matches no case and ends at the final
    ''' Return "". Callers must therefore test for an empty string to detect an unknown key.
    ''' </summary>
    Public Shared Function mtdURLProductieGet(ByVal parServiceKey As String) As String
		' Every case constant is a distinct string, so the order of the cases does not change
		' which address is returned.
		Select Case parServiceKey
			Case conServiceNameInternVweApkKey
				Return conVweProdApkKey
			Case conServiceNameInternVweNapKey
				Return conVweProdNapKey
			Case conServiceNameInternVweOradKey
				Return conVweProdOradKey
			Case conServiceNameInternVweOrbKey
				Return conVweProdOrbKey
			Case conServiceNameInternVweOrehKey
				Return conVweProdOrehKey
			Case conServiceNameInternVweRvKey
				Return conVweProdRvKey
			Case conServiceNameInternVweTviKey
				Return conVweProdTviKey
			Case conServiceNameInternVweOkrKey
				Return conVweProdOkrKey
			Case conServiceNameInternVweApk
				Return conVweProdApk
			Case conServiceNameInternVweNap
				Return conVweProdNap
			Case conServiceNameInternVweOrad
				Return conVweProdOrad
			Case conServiceNameInternVweOrb
				Return conVweProdOrb
			Case conServiceNameInternVweOreh
				Return conVweProdOreh
			Case conServiceNameInternVweRv
				Return conVweProdRv
			Case conServiceNameInternVweTvi
				Return conVweProdTvi
			Case conServiceNameInternVweOkr
				Return conVweProdOkr
			Case conServiceNameInternRdcApk
				Return conRdcProdApk
			Case conServiceNameInternRdcNap
				Return conRdcProdNap
			Case conServiceNameInternRdcOrx
				Return conRdcProdOrx
			Case conServiceNameInternRdcTvi
				Return conRdcProdTvi
			Case conServiceNameInternRdcVtsXml
				Return conRdcProdVtsXml
			Case conServiceNameInternRdcOkrXml
				Return conRdcProdOkrXml
			Case conServiceNameInternRdcWw
				Return conRdcProdWw
			' RdcEki is the last Rdc name handled here. Any name added to the constant lists needs
			' its own case here, or its lookup returns "".
			Case conServiceNameInternRdcEki
				Return conRdcProdEki
		End Select

		'--- ServiceKey is niet de juiste? Geef lege string terug.
		Return ""
	End Function
End Class
