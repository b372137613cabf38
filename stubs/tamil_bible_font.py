# Placeholder for the "Tamil Bible" font, which is not available here: Debian's DejaVu Sans
# renamed to the family "Tamil Bible", with a fontconfig file that adds its folder to the
# system's fonts. Usage: tamil_bible_font.py FOLDER
import os, sys
from fontTools.ttLib import TTFont

folder = sys.argv[1]
os.makedirs(folder, exist_ok=True)
font = TTFont("/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf")
for record in font["name"].names:
    if record.nameID in (1, 4, 16):
        record.string = "Tamil Bible"
    elif record.nameID == 6:
        record.string = "TamilBible"
font.save(os.path.join(folder, "TamilBible.ttf"))
with open(os.path.join(folder, "fonts.conf"), "w") as conf:
    conf.write('<?xml version="1.0"?>\n<!DOCTYPE fontconfig SYSTEM "fonts.dtd">\n<fontconfig>\n'
               '  <include ignore_missing="yes">/etc/fonts/fonts.conf</include>\n'
               '  <dir prefix="relative">.</dir>\n</fontconfig>\n')
