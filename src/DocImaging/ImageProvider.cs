/*
 * Declares a class with two AddImage overloads, one taking a file path and one a MemoryStream,
 * each with a page number; neither body reads or keeps its arguments.
 */
using System.IO;
using Atalasoft.Imaging;

namespace BrateNo.DocImaging
{
    public class ImageProvider
    {
        // Constructor
        public ImageProvider()
        {
        }

        public void AddImage(string path, int page)
        {
        }

        public void AddImage(MemoryStream stream, int page)
        {
        }
    }
}
