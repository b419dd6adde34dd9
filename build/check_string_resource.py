#!/usr/bin/env python3
# Checks the page's string resource (src/Resources/IndentAuthorize2.txt) against the slice table of
# JOBS.md: 32,895 bytes of ASCII (the generated code reads every slice with fAsciiOnly = True, so
# write other characters as escapes: \u00ab in script, &laquo; in HTML), and each slice, padded
# with white space, begins and ends with what the generated code (src/ASP/*.vb) expects around it.
# Run from the repository root: python3 build/check_string_resource.py
import sys

# offset, size, starts with (after white space; '=' first: exactly), ends with (before the padding;
# '=' first: exactly, no padding after it, because the code writes straight on).
SLICES = [
    (0, 349, '<script src="../node_modules/jquery/', '</script>'),
    (349, 283, '<style', '</style>'),
    (632, 15579, '<script type="text/javascript">', "=function searchclk() {\r\n            $('#"),
    (16211, 1334, '=\').trigger("click");\r\n        }', "=var hocode = '"),
    (17545, 7908, "=';", '</script>'),
    (25453, 2633, '<table id="tblIndentList"', 'Authority'),
    (28086, 298, '</th>', '<th style="width: 5%; text-align: right;">'),
    (28384, 445, '<table id="tblIndentItems"', '<th style="width: 3%;">#</th>'),
    (28829, 363, '<th', '<tbody>'),
    (29192, 822, '<div class="pageWrap">', '<span class="dateArea">'),
    (30014, 417, '</div>', '<div class="sectionTitle">Indents</div>'),
    (30431, 1779, '<div id="indentPager"', '</div>'),
    (32210, 377, '<div class="linesArea">', '<div class="sectionTitle">Indent Items</div>'),
    (32587, 308, '</div>', '</div>'),
]

data = open(sys.argv[1] if len(sys.argv) > 1 else 'src/Resources/IndentAuthorize2.txt', 'rb').read()
errors = [] if len(data) == 32895 else ['%d bytes, not 32,895' % len(data)]
errors += ['byte %d is not ASCII' % i for i, b in enumerate(data) if b > 127][:5]
end = 0
for offset, size, start, finish in SLICES:
    if offset != end:
        errors.append('slice %d does not begin where the last one ends (%d)' % (offset, end))
    end = offset + size
    try:
        text = data[offset:end].decode('utf-8')
    except UnicodeDecodeError as e:
        errors.append('slice %d: not UTF-8 (%s)' % (offset, e))
        continue
    if not (text.startswith(start[1:]) if start[0] == '=' else text.lstrip().startswith(start)):
        errors.append('slice %d does not begin with %r' % (offset, start))
    if not (text.endswith(finish[1:]) if finish[0] == '=' else text.rstrip().endswith(finish)):
        errors.append('slice %d does not end with %r%s' % (offset, finish, '' if finish[0] == '=' else ', then white space'))
print('\n'.join(errors) or 'string resource OK: %d slices, %d bytes' % (len(SLICES), len(data)))
sys.exit(1 if errors else 0)
