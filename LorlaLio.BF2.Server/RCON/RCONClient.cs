/*
 * Declares a callback that receives an Exception and can set RetryCommand by reference.
 */
using System;

namespace LorlaLio.BF2.Server.RCON {
	public delegate void evtHandleException(Exception e, ref bool RetryCommand);
}
