/*
 * Lists the outcomes of a send: zero is success, every other code is negative, and busy, system,
 * cancel and internal errors match the receive codes.
 */
namespace VeldaNor {
using System;
using System.Runtime.InteropServices;

	[Guid("13D0E5EC-CC82-41FD-8210-C1C584A96641")]
	public enum ActiveRedSendFileResult
	{
		arsfr_SUCCESS = 0,
		arsfr_BUSY = -1,
		arsfr_ERRSYSTEM = -100,
		arsfr_ERRNODEVICE = -210,
		arsfr_ERRFILE = -220,
		arsfr_CANCEL = -300,
		arsfr_TIMEOUT = -310,
		arsfr_CANCELERROR = -320,
		arsfr_INTERNALERROR = -330,
	}
}
