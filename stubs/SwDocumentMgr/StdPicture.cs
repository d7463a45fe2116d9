// Stand-in for stdole's StdPicture, the preview picture that the Document Manager stand-in gives:
// its Handle is 64-bit, so that it carries a Mono bitmap handle on a 64-bit machine.
namespace stdole
{
    public class StdPicture
    {
        public StdPicture(long handle)
        {
            Handle = handle;
        }

        public long Handle { get; private set; }
    }
}
