using System;
using System.Runtime.InteropServices;
namespace DorbeRel.quavoRix
{
	// Module Enums
	// Purpose: Methods module: Enumeration values.

	// Enumeration DbDataType
	// Module: Methods.bas
	// Purpose: Database recordset data types.
	[Guid("413F133F-DD45-40F7-A2BD-B25E6B4DC0F9")]
	public enum enmDbDataType
	{
		/// <summary>
		/// Zero is the default for an unset field or parameter of this type, so None is what an
		/// uninitialised value reads as.
		/// </summary>
		encDbDataTypeNone=0,
		encDbDataTypeBoolean=1,
		encDbDataTypeByte=2,
		encDbDataTypeInteger=3,
		encDbDataTypeLong=4,
		encDbDataTypeCurrency=5,
		encDbDataTypeSingle=6,
		encDbDataTypeDouble=7,
		encDbDataTypeDateTime=8,
		/// <summary>
		/// The value 9 is skipped. Every member keeps its explicit number because COM clients store
		/// and compare these integers, so renumbering or filling the gap would change what existing
		/// callers mean.
		/// </summary>
		encDbDataTypeText=10,
		encDbDataTypeBinary=11,
		encDbDataTypeMemo=12,
		encDbDataTypeAutonummer=13,
	}
	// enumeration enmDbType - Module name Methods.bas
	// Purpose: Database type to use.
	[Guid("296537B8-9FFD-44DD-BFBD-5EAEC8134798")]
	public enum enmDbType
	{
		/// <summary>
		/// JET is 0, so any value not set explicitly selects it.
		/// </summary>
		encDbTypeJET=0,
		encDbTypeSQL=1,
	}
	// enumeration enmDecimalSign - Module name Methods.bas
	[Guid("441345FD-B53E-4FF1-9E8E-FE04256B8676")]
	public enum enmDecimalSign
	{
		/// <summary>
		/// Windows is listed last. Point is the zero default, not the system setting.
		/// </summary>
		encDecimalSignPoint=0,
		encDecimalSignComma=1,
		encDecimalSignWindows=2,
	}
	// enumeration enmFileAttributes - Module name Methods.bas
	// Purpose: Attributes of the file.
	[Guid("31AE1256-F07F-4343-B437-F61277D6324B")]
	public enum enmFileAttributes
	{
		/// <summary>
		/// ReadOnly is 0, so an unset value makes the file read-only rather than leaving it
		/// unchanged.
		/// </summary>
		encFileAttributesReadOnly=0,
		encFileAttributesReadWrite=1,
		encFileAttributesNoChange=2,
	}
	// enumeration enmFileHiddenSystem - Module name Methods.bas
	[Guid("86182488-9502-4C51-8544-7EEBD06D5EC1")]
	public enum enmFileHiddenSystem
	{
		encFileHiddenSystemNot=0,
		encFileHiddenSystemAlso=1,
	}
	// enumeration enmFileNaamCheck - Module name Methods.bas
	[Guid("BC32FDA5-8CBF-468C-AE87-27149EC0BDEA")]
	public enum enmFileNaamCheck
	{
		encFileNaamCheckNot=0,
		encFileNaamCheck=1,
	}
	// enumeration enmFileWrite - Module name Methods.bas
	[Guid("25BA7582-0565-4512-ADCC-5FCD2B1E2550")]
	public enum enmFileWrite
	{
		encFileWriteOverNot=0,
		encFileWriteOver=1,
	}
	// enumeration enmFilesFindMethod - Methods.bas
	[Guid("F7B9A7A0-4E7F-445D-9881-702B05D98E6F")]
	public enum enmFilesFindMethod
	{
		encFilesFindSubFoldersExclude=0,
		encFilesFindSubFoldersInclude=1,
	}
	// enmFilesFindReturn - Methods.bas
	[Guid("C7B8764F-159C-4A05-9469-DAD6D8253EA2")]
	public enum enmFilesFindReturn
	{
		encFilesFindReturnAbsoluteFolder=0,
		encFilesFindReturnRelativeFolder=1,
	}
	// enumeration enmFolderHiddenSystem - Module name Methods.bas
	[Guid("00138E12-F465-48D1-A211-A826250BC8C1")]
	public enum enmFolderHiddenSystem
	{
		encFolderHiddenSystemNot=0,
		encFolderHiddenSystemAlso=1,
	}
	// enumeration enmMathChop - Module name Methods.bas
	[Guid("39E00D6D-7629-4527-B448-17E584140649")]
	public enum enmMathChop
	{
		encMathChopDown=0,
		encMathChopUp=1,
	}
	/// <summary>
	/// The Guid on each enum is the identifier COM clients bind to. Changing one breaks every
	/// client compiled against the old identifier, even if the members stay the same.
	/// </summary>
	[Guid("1798E489-0117-4C44-B4B5-E3EC2C560AF4")]
	public enum enmMethodFileDir
	{
		encExclusiveBackSlash=0,
		encInclusiveBackSlash=1,
	}
	// enumeration enmMethodFileExt - Module name Methods.bas
	[Guid("237CE09A-BA23-4345-AECA-689EA6189EDA")]
	public enum enmMethodFileExt
	{
		encExclusivePoint=0,
		encInclusivePoint=1,
	}
	// enumeration enmMethodNextChars - Methods.bas
	[Guid("C9C0DB51-6A11-4923-B799-6C6681DA538C")]
	public enum enmMethodNextChars
	{
		encLeaveNextChars=0,
		encLCaseNextChars=1,
		encSkipFirstNonAlphas=2,
	}
	// enumeration enmMtdResult - Module Methods.
	[Guid("FDF21F43-B430-41E1-B9AB-638D9947CDA3")]
	public enum enmMtdResult
	{
		/// <summary>
		/// OK is -1 and the other member is 0, matching the VB True and False values, so COM
		/// callers can test the result as a Boolean. Keep both values as they are.
		/// </summary>
		encMtdResultOK=-1,
		encMtdResultFout=0,
	}
	// enumeration enmNumberOfTimes - Module Methods.
	[Guid("CEB523F4-36E7-45BC-8650-AB9C71FEB634")]
	public enum enmNumberOfTimes
	{
		encOnce=0,
		encRepeat=1,
	}
	// enmPictureType - Picture type from file header
	// Purpose: Picture type from file header
	[Guid("E5318A76-487B-4EC0-A088-173B54CE020F")]
	public enum enmPictureType
	{
		encPicBIF=0,
		encPicBMP=1,
		EncPicCursor=2,
		EncPicICON=3,
		EncPicWMF=4,
		encPicEMF=5,
		encPicGIF=6,
		encPicTIFF=7,
		encPicPNG=8,
		encPicJPG=9,
		encPicEPS=10,
		encPicpcx=11,
		encPictga=12,
		/// <summary>
		/// This is the last member, at 13. Add new picture types after it, so the values already in
		/// use do not shift.
		/// </summary>
		EncPicOnbekend=13,
	}
	// emumeration enmStackRecallMethod - Methods.bas
	[Guid("B7C98189-45F4-48D8-BDC3-0038C12EB3E8")]
	public enum enmStackRecallMethod
	{
		encStackRecallAndKeep=0,
		encStackRecallAndDelete=1,
	}
	// enmXMLFieldType Methode - Module name: Methods.bas
	[Guid("02226F9D-1979-4717-BA99-814419B2335C")]
	public enum enmXMLFieldType
	{
		encXMLFieldTypeString=0,
		encXMLFieldTypeStringUpper=1,
		encXMLFieldTypeNumber=2,
		encXMLFieldTypeBoolean=3,
		encXMLFieldTypeDateTime=4,
	}
}
