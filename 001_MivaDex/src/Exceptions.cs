/*
 * Defines exceptions with fixed messages for problems reading versioned data. The three version
 * exceptions derive from FormatException, so one catch of FormatException covers an unknown, newer
 * or no-longer-supported version. The upgrade exception derives from InvalidOperationException and
 * can wrap the exception that caused the failure.
 */
using System;

namespace MivaDex
{
    public class UnknownVersionException : FormatException
    {
        private const string mcstrErr = "Unable to determine the version number of this data.";

        public UnknownVersionException() : base(mcstrErr)
        {
            
        }
    }

    public class FutureVersionException : FormatException
    {
        private const string mcstrErr = "This data was created with a more recent version of the software. Use the latest version of the software to view this data.";

        public FutureVersionException() : base(mcstrErr)
        {
            
        }
    }

    public class UnsupportedVersionException : FormatException
    {
        private const string mcstrErr = "This data was created with a version of the software which is no longer supported.";

        public UnsupportedVersionException() : base(mcstrErr)
        {
            
        }
    }

    public class UpgradeFailureException : InvalidOperationException
    {      
        private const string mcstrErr = "An unexpected error occurred while upgrading this data.";

        public UpgradeFailureException() : base(mcstrErr)
        {

        }

        public UpgradeFailureException(Exception inner) : base(mcstrErr, inner)
        {

        }
    }
}
