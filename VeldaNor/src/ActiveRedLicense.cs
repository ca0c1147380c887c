/*
 * Lists license levels from none through trial to standard, as integers.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[Guid("9166BB07-3148-483B-A745-FB943BE40A97")]
	public enum ActiveRedLicense
	{
		ar_NONE = 0,
		ar_TRIAL = 1,
		ar_STANDARD = 2,
	}
}
