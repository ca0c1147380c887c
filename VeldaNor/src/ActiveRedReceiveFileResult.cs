/*
 * Lists the outcomes of a receive: zero is success, and every failure or cancellation is a
 * negative code.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[Guid("242344C5-57F4-4F57-8133-A81D2497DE35")]
	public enum ActiveRedReceiveFileResult
	{
		arrfr_SUCCESS = 0,
		arrfr_BUSY = -1,
		arrfr_ERRSYSTEM = -100,
		arrfr_ERRNOTCONNECTABLE = -110,
		arrfr_CANCEL = -300,
		arrfr_INTERNALERROR = -330,
	}
}
