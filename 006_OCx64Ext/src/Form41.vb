''' <summary>
''' Hidden holder of the website crawl (Form40): the page text (RichTextBox1), the robots.txt rules
''' (listBlocked), the pages read (listDone) and the queue (listHTML).
''' </summary>
Public Class Form41

End Class
