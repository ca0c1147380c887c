/*
 * Names the stages reported while a send runs, numbered from one.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[Guid("2507AA19-7213-4D78-9B11-5D8BE1CF5919")]
	public enum ActiveRedSendFileState
	{
		arsfs_PREPARE = 1,
		arsfs_CONNECT = 2,
		arsfs_SEND = 3,
	}
}
