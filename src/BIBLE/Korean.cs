/*
 * Declares the partial class Korean, whose parameterless constructor performs no work.
 */
namespace BIBLE
{
    public partial class Korean
    {
        public Korean()
        {

        }

    }
}
