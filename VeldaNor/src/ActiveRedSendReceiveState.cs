/*
 * Tells whether no transfer, a send or a receive is active.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[Guid("66B593B4-3A85-4092-94EE-C360431BBDB5")]
	public enum ActiveRedSendReceiveState
	{
		arsrs_NONE = 0,
		arsrs_SENDING = 1,
		arsrs_RECEIVING = 2,
	}
}
