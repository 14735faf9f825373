/*
 * Declares one contract that turns a file name into a local file path.
 */
namespace MyShop.Interfaces
{
    public interface IFileHelper
    {
        string GetLocalFilePath(string filename);
    }
}
