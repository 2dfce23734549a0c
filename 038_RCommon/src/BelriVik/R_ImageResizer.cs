/*
 * Shrinks images in two ways. The obsolete methods read files from disk and re-encode them as
 * JPEG, lowering the quality until the bytes fit a kilobyte limit. R_ResizeImage and
 * R_ResizeImageInKb scale in-memory Image objects by pixel dimensions instead. R_BatchImageResize
 * feeds each file in a folder to R_SingleImageResize, which picks a starting quality and calls
 * DownscaleImage, which in turn gets the JPEG codec from GetEncoderInfo. R_ResizeImageInKb repeats
 * a 75% scale-down and measures each result with CheckImageSizeInKb.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;
using System.IO;

namespace BelriVik
{
    public class R_ImageResizer
    {

        /// <summary>
        /// piMaxImageSize is in kilobytes and is passed unchanged to R_SingleImageResize for each
        /// file in the source folder.
        /// </summary>
        [Obsolete("This method is deprecated, use ResizeImage or ResizeImageInKb instead.")]
        public static void R_BatchImageResize(string pcSourceFolder, string pcTargetFolder, long piMaxImageSize)
        {
            // Failures are collected here and rethrown after the batch stops, so the caller sees a
            // missing source folder or a failed file.
            R_Exception loEx = new R_Exception();

            try
            {
                if (!Directory.Exists(pcSourceFolder))
                    throw new Exception("Target directory not found");

                if (!Directory.Exists(pcTargetFolder))
                    Directory.CreateDirectory(pcTargetFolder);

                var loEnumFile = Directory.EnumerateFiles(pcSourceFolder);
                // A failure on any file leaves the loop through the outer catch, so the files
                // after it are not processed.
                foreach (string lcFile in loEnumFile)
                {
                    string lcFilename = Path.GetFileNameWithoutExtension(lcFile);
                    // The output keeps the base name, drops the extension and adds "-resized.jpg",
                    // so photo.png becomes photo-resized.jpg in the target folder.
                    string lcPathTargetFile = Path.Combine(pcTargetFolder, lcFilename + "-resized.jpg");

                    R_SingleImageResize(lcFile, lcPathTargetFile, piMaxImageSize);


                }
            }
            catch (Exception ex)
            {
                loEx.Add(ex);
            }
            loEx.ThrowExceptionIfErrors();
        }

        /// <summary>
        /// The target file is written only when the source is larger than the limit. Otherwise
        /// nothing is created at pcTargetImagePath, though its folder may already have been
        /// created.
        /// </summary>
        [Obsolete("This method is deprecated, use ResizeImage or ResizeImageInKb instead.")]
        public static void R_SingleImageResize(string pcSourceImagePath, string pcTargetImagePath, long piMaxImageSize)
        {
            R_Exception loEx = new R_Exception();
            try
            {
                // Converts the kilobyte limit to bytes, e.g. 300 becomes 307200, so it can be
                // compared with FileInfo.Length and the encoded stream length.
                piMaxImageSize *= 1024;

                if (!File.Exists(pcSourceImagePath))
                    throw new Exception("Image file not found");

                if (!Directory.Exists(Path.GetDirectoryName(pcTargetImagePath)))
                    Directory.CreateDirectory(Path.GetDirectoryName(pcTargetImagePath));

                string lcFilename = Path.GetFileNameWithoutExtension(pcSourceImagePath);

                // Image resizer
                FileInfo loInfo = new FileInfo(pcSourceImagePath);

                int liQuality = 0;

                // The starting JPEG quality falls as the source grows: under 1024000 bytes gives
                // 75, under 2048000 gives 45, and anything larger gives 15.
                if (loInfo.Length < 1024000)
                    liQuality = 75;
                else if (loInfo.Length < 2048000)
                    liQuality = 45;
                else
                {
                    liQuality = 15;
                }


                // Open the image using System.Drawing.

                if (loInfo.Length > piMaxImageSize)
                {
                    // The using blocks dispose the source image, the encoded stream and the target
                    // file, which also releases the hold Image.FromFile keeps on the source file.
                    using (var source = Image.FromFile(pcSourceImagePath))
                    using (Stream stream = DownscaleImage(source, piMaxImageSize, liQuality))
                    using (var destination = File.Create(pcTargetImagePath))
                    {
                        stream.CopyTo(destination);
                    }
                }


            }
            catch (Exception ex)
            {
                loEx.Add(ex);
            }

            // Like the batch method, this rethrows any collected error to the caller.
            loEx.ThrowExceptionIfErrors();
        }

        /// <summary>
        /// Encodes poPhoto as JPEG into one reused MemoryStream, starting at piQuality and lowering
        /// it by one after each pass while the encoded length exceeds piMaxImageSize bytes. For
        /// example, with a 300000-byte limit, a 320000-byte encoding at 75 leads to another pass at
        /// 74. The stream is rewound to 0 before it is returned, so the caller's CopyTo starts at
        /// the first byte; the caller owns it.
        /// </summary>
        [Obsolete("This method is deprecated, use ResizeImage or ResizeImageInKb instead.")]
        private static MemoryStream DownscaleImage(Image poPhoto,long piMaxImageSize, int piQuality)
        {
            MemoryStream loMemoryStream = null;
            long liPhotoLength = 0;
            long liChanged = 0;
            R_Exception loEx = new R_Exception();
            try
            {

                loMemoryStream = new MemoryStream();
                do
                {
                    // Dump the ENTIRE contents of the stream
                    loMemoryStream.SetLength(0);

                    using (EncoderParameters parms = new EncoderParameters(1))
                    {
                        // The long cast selects the EncoderParameter overload that stores a long
                        // value for the Quality setting.
                        parms.Param[0] = new EncoderParameter(System.Drawing.Imaging.Encoder.Quality, (long)piQuality);
                        var info = GetEncoderInfo("image/jpeg");

                        // Now save the image as much as we can
                        poPhoto.Save(loMemoryStream, info, parms);

                        // If it's still too big...
                        liPhotoLength = loMemoryStream.Length;
                    }

                    // Reduce the quality
                    // Repeat
                    piQuality -= 1;
                } while (liPhotoLength > piMaxImageSize);
                
                // Move stream to beginning 
                loMemoryStream.Seek(0, SeekOrigin.Begin); 
            }
            catch (Exception ex)
            {
                loEx.Add(ex);
            }
            loEx.ThrowExceptionIfErrors();
            return loMemoryStream; 
        }

        /// <summary>
        /// Scans the installed GDI+ encoders and returns the first one whose MimeType matches
        /// pcMimeType, or null when none matches.
        /// </summary>
        [Obsolete("This method is deprecated, use ResizeImage or ResizeImageInKb instead.")]
        private static ImageCodecInfo GetEncoderInfo(string pcMimeType)
        {
            int liIdx = 0;
            ImageCodecInfo[] aoEncoders = null;
            R_Exception loEx = new R_Exception();
            try
            {
                aoEncoders = ImageCodecInfo.GetImageEncoders();
                for (liIdx = 0; liIdx <= aoEncoders.Length - 1; liIdx++)
                {
                    // With textCompare set to false, Operators.CompareString compares in binary,
                    // so the match is case-sensitive, and a result of zero means equal.
                    if (Operators.CompareString(aoEncoders[liIdx].MimeType, pcMimeType, false) == 0)
                        return aoEncoders[liIdx];
                }
            }
            catch (Exception ex)
            {
                loEx.Add(ex);
            }
            loEx.ThrowExceptionIfErrors();
            return null;
        }

        /// <summary>
        /// Standard image resizing method
        /// </summary>
        /// <param name="image">Image to resize</param>
        /// <param name="size">Size to resize to</param>
        /// <param name="preserveAspectRatio">Optional boolean to preserve aspect ratio, defaults to true</param>
        public static System.Drawing.Image R_ResizeImage(System.Drawing.Image image, System.Drawing.Size size, bool preserveAspectRatio = true)
        {
            // With preserveAspectRatio the image is scaled by the smaller of the width and height
            // ratios, so it fits inside size. For example, 800x600 into 400x400 gives ratios 0.5
            // and 0.667, picks 0.5 and yields 400x300. Without it, the image is stretched to size
            // exactly.
            int newWidth;
            int newHeight;
            if (preserveAspectRatio)
            {
                int originalWidth = image.Width;
                int originalHeight = image.Height;
                float percentWidth = (float)size.Width / (float)originalWidth;
                float percentHeight = (float)size.Height / (float)originalHeight;
                float percent = percentHeight < percentWidth ? percentHeight : percentWidth;
                newWidth = (int)System.Math.Round(originalWidth * percent);
                newHeight = (int)System.Math.Round(originalHeight * percent);
            }
            else
            {
                newWidth = size.Width;
                newHeight = size.Height;
            }
            // The new Bitmap goes back to the caller, who owns it; the input image is only read.
            System.Drawing.Image newImage = new System.Drawing.Bitmap(newWidth, newHeight);
            using (System.Drawing.Graphics graphicsHandle = System.Drawing.Graphics.FromImage(newImage))
            {
                graphicsHandle.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;
                graphicsHandle.DrawImage(image, 0, 0, newWidth, newHeight);
            }
            return newImage;
        }

        /// <summary>
        /// Scales poImage to 75% in each dimension, encodes the copy in peFormat to measure it, and
        /// recurses on that copy while it exceeds pnSizeKb. The image is always shrunk at least
        /// once, even if the input already fits, and the caller's poImage is never disposed here.
        /// Math.Round rounds halves to even: 1000x800 becomes 750x600, then 562x450, since 562.5
        /// rounds to 562.
        /// </summary>
        public static System.Drawing.Image R_ResizeImageInKb(System.Drawing.Image poImage, decimal pnSizeKb, System.Drawing.Imaging.ImageFormat peFormat)
        {
            int newWidth;
            int newHeight;
            int originalWidth = poImage.Width;
            int originalHeight = poImage.Height;
            float percentWidth = 0.75f;
            float percent = percentWidth;
            newWidth = (int)System.Math.Round(originalWidth * percent);
            newHeight = (int)System.Math.Round(originalHeight * percent);
            System.Drawing.Image loNewImage = new System.Drawing.Bitmap(newWidth, newHeight);
            using (System.Drawing.Graphics graphicsHandle = System.Drawing.Graphics.FromImage(loNewImage))
            {
                graphicsHandle.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic;
                graphicsHandle.DrawImage(poImage, 0, 0, newWidth, newHeight);
            }

            // Intermediate bitmaps from earlier steps are disposed once they are replaced. Very
            // small limits can shrink a dimension to zero, which makes the Bitmap constructor
            // throw.
            if (CheckImageSizeInKb(loNewImage, peFormat) > pnSizeKb)
            {
                System.Drawing.Image loPrevImage = loNewImage;
                loNewImage = R_ResizeImageInKb(loPrevImage, pnSizeKb, peFormat);
                loPrevImage.Dispose();
            }

            return loNewImage;
        }

        /// <summary>
        /// Saves the image into a temporary MemoryStream in peFormat and divides the byte count by
        /// 1000, so a 51200-byte encoding reports 51.2.
        /// </summary>
        private static decimal CheckImageSizeInKb(System.Drawing.Image poImage, System.Drawing.Imaging.ImageFormat peFormat)
        {
            decimal lnLength;
            using (MemoryStream loMemStream = new System.IO.MemoryStream())
            {
                poImage.Save(loMemStream, peFormat);
                lnLength = (decimal)loMemStream.Length / 1000;
            }

            return lnLength;

        }


    }
}
