/* Stand-in for the native print engine vpei3273.dll (a renderer, not to be had here): the calls that
 * VpeControl and its helper classes make, exported under the ordinals they bind to ("#55" ...),
 * keeping plain state for each document: settings read back as set, objects in creation order, focus,
 * modified and interaction flags, streams as memory buffers, chart data, points and bookmarks stored,
 * text blocks measured by lines. It draws nothing. It also serves the Win32 calls of the control that Mono maps to this
 * library (RegisterWindowMessage, WideCharToMultiByte, TranslateCharsetInfo). */
#include <errno.h>
#include <iconv.h>
#include <math.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* Exports a function under an ordinal's name as well as its own. */
#define ORDINAL(number, function) __asm__(".globl \"#" #number "\"\n.set \"#" #number "\", " #function);

enum kind { CHECKBOX, RADIO_GROUP, RADIO_BUTTON, FORM_FIELD, POLYLINE, POLYGON };

typedef struct object {
    struct document *doc;
    enum kind kind;
    double x, y, x2, y2;
    int value;
    struct object *group;
    char *text;
    int size, count; /* points of a polyline or polygon */
    double *points;
    struct object *next;
} object;

typedef struct template {
    char *file_name;
    struct template *next;
} template;

typedef struct bookmark {
    struct bookmark *parent, *next;
    char *title;
} bookmark;

typedef struct document {
    intptr_t parent;
    bookmark *bookmarks;
    char *title;
    object *first, *focus, *clicked;
    template *templates, *margins_template, *settings_template;
    int margins_page, settings_page;
    int charset, modified, interaction, checkmark_color, form_field_flags, date_time_is_utc;
    int alt_divider_n_position, alt_divider_pen_color, bottom_line_pen_color, divider_style, alt_divider_style;
    double alt_divider_pen_size, bottom_line_pen_size;
    int preview_width, preview_height, refreshes;
    intptr_t preview_parent;
    char preview_window; /* its address is the handle of the document's preview window */
} document;

static char *copy(const char *text) { return text ? strdup(text) : NULL; }

/* ---- General ---- */

int VpeGetVersion(void) { return (3 << 8) | 40; }
ORDINAL(51, VpeGetVersion)

int VpeGetEdition(void) { return 0; }
ORDINAL(54, VpeGetEdition)

document *VpeOpenDoc(intptr_t parent, const char *title, int flags)
{
    document *doc = calloc(1, sizeof(document));
    (void)flags;
    doc->parent = parent;
    doc->title = copy(title);
    return doc;
}
ORDINAL(55, VpeOpenDoc)

int VpeCloseDoc(document *doc)
{
    while (doc->first) {
        object *next = doc->first->next;
        free(doc->first->text);
        free(doc->first->points);
        free(doc->first);
        doc->first = next;
    }
    while (doc->bookmarks) {
        bookmark *next = doc->bookmarks->next;
        free(doc->bookmarks->title);
        free(doc->bookmarks);
        doc->bookmarks = next;
    }
    while (doc->templates) {
        template *next = doc->templates->next;
        free(doc->templates->file_name);
        free(doc->templates);
        doc->templates = next;
    }
    free(doc->title);
    free(doc);
    return 1;
}
ORDINAL(57, VpeCloseDoc)

/* ---- Settings, read back as set ---- */

#define PROPERTY(type, field, getter, get_ordinal, setter, set_ordinal) \
    type getter(document *doc) { return doc->field; } \
    ORDINAL(get_ordinal, getter) \
    void setter(document *doc, type value) { doc->field = value; } \
    ORDINAL(set_ordinal, setter)

PROPERTY(int, charset, VpeGetCharset, 171, VpeSetCharset, 110)
PROPERTY(int, date_time_is_utc, VpeGetDateTimeIsUTC, 2005, VpeSetDateTimeIsUTC, 2004)
PROPERTY(int, alt_divider_n_position, VpeGetAltDividerNPosition, 2018, VpeSetAltDividerNPosition, 2017)
PROPERTY(double, alt_divider_pen_size, VpeGetAltDividerPenSize, 2020, VpeSetAltDividerPenSize, 2019)
PROPERTY(int, alt_divider_pen_color, VpeGetAltDividerPenColor, 2022, VpeSetAltDividerPenColor, 2021)
PROPERTY(double, bottom_line_pen_size, VpeGetBottomLinePenSize, 2024, VpeSetBottomLinePenSize, 2023)
PROPERTY(int, bottom_line_pen_color, VpeGetBottomLinePenColor, 2026, VpeSetBottomLinePenColor, 2025)
PROPERTY(int, divider_style, VpeGetDividerStyle, 2028, VpeSetDividerStyle, 2027)
PROPERTY(int, alt_divider_style, VpeGetAltDividerStyle, 2030, VpeSetAltDividerStyle, 2029)
PROPERTY(int, form_field_flags, VpeGetFormFieldFlags, 2032, VpeSetFormFieldFlags, 2031)
PROPERTY(int, checkmark_color, VpeGetCheckmarkColor, 3001, VpeSetCheckmarkColor, 3000)
PROPERTY(int, modified, VpeGetControlsModified, 3008, VpeSetControlsModified, 3007)

int VpeEnableInteraction(document *doc, int yes_no)
{
    int was = doc->interaction;
    doc->interaction = yes_no;
    return was;
}
ORDINAL(3009, VpeEnableInteraction)

int VpeIsInteractionEnabled(document *doc) { return doc->interaction; }
ORDINAL(3010, VpeIsInteractionEnabled)

/* ---- The preview ---- */

void VpeCenterPreview(document *doc, int width, int height, intptr_t parent_window)
{
    doc->preview_width = width;
    doc->preview_height = height;
    doc->preview_parent = parent_window;
}
ORDINAL(331, VpeCenterPreview)

void VpeRefreshDoc(document *doc) { doc->refreshes++; }
ORDINAL(333, VpeRefreshDoc)

intptr_t VpeGetWindowHandle(document *doc) { return (intptr_t)&doc->preview_window; }
ORDINAL(310, VpeGetWindowHandle)

/* ---- Objects, kept in creation order ---- */

static object *add_object(document *doc, enum kind kind, double x, double y, double x2, double y2)
{
    object *obj = calloc(1, sizeof(object)), **last = &doc->first;
    obj->doc = doc;
    obj->kind = kind;
    obj->x = x, obj->y = y, obj->x2 = x2, obj->y2 = y2;
    while (*last)
        last = &(*last)->next;
    *last = obj;
    return obj;
}

static int is_control(const object *obj) { return obj->kind <= FORM_FIELD; }

static int can_take_focus(const object *obj) { return obj->kind != RADIO_GROUP && is_control(obj); }

static object *find(document *doc, const object *wanted)
{
    object *obj;
    for (obj = doc->first; obj && obj != wanted; obj = obj->next)
        ;
    return obj;
}

object *VpeCheckbox(document *doc, double x, double y, double x2, double y2)
{
    return add_object(doc, CHECKBOX, x, y, x2, y2);
}
ORDINAL(3002, VpeCheckbox)

object *VpeRadioButtonGroup(document *doc, int default_value)
{
    object *group = add_object(doc, RADIO_GROUP, 0, 0, 0, 0);
    group->value = default_value;
    return group;
}
ORDINAL(3003, VpeRadioButtonGroup)

object *VpeRadioButton(document *doc, object *group, double x, double y, double x2, double y2, int value)
{
    object *button;
    if (!find(doc, group) || group->kind != RADIO_GROUP)
        return NULL;
    button = add_object(doc, RADIO_BUTTON, x, y, x2, y2);
    button->group = group;
    button->value = value;
    return button;
}
ORDINAL(3004, VpeRadioButton)

object *VpeFormFieldControl(document *doc, double x, double y, double x2, double y2, const char *text)
{
    object *field = add_object(doc, FORM_FIELD, x, y, x2, y2);
    field->text = copy(text);
    return field;
}
ORDINAL(3005, VpeFormFieldControl)

int VpeGetDocContainsControls(document *doc)
{
    object *obj;
    for (obj = doc->first; obj; obj = obj->next)
        if (is_control(obj))
            return 1;
    return 0;
}
ORDINAL(3006, VpeGetDocContainsControls)

int VpeSetFocusToFirstControl(document *doc)
{
    object *obj;
    for (obj = doc->first; obj; obj = obj->next)
        if (can_take_focus(obj)) {
            doc->focus = obj;
            return 1;
        }
    return 0;
}
ORDINAL(3011, VpeSetFocusToFirstControl)

int VpeSetFocusControl(document *doc, object *control)
{
    if (!find(doc, control) || !can_take_focus(control))
        return 0;
    doc->focus = control;
    return 1;
}
ORDINAL(3013, VpeSetFocusControl)

object *VpeGetFocusControl(document *doc) { return doc->focus; }
ORDINAL(3014, VpeGetFocusControl)

/* Controls are found by the name a template gives them; templates hold no controls in this stand-in. */
int VpeSetFocusControlByName(document *doc, template *tpl, const char *name)
{
    (void)doc, (void)tpl, (void)name;
    return 0;
}
ORDINAL(3012, VpeSetFocusControlByName)

object *VpeGetFirstObject(document *doc) { return doc->first; }
ORDINAL(2035, VpeGetFirstObject)

/* The object last clicked in the preview; this stand-in shows no preview to click. */
object *VpeGetClickedObject(document *doc) { return doc->clicked; }
ORDINAL(2036, VpeGetClickedObject)

void VpeDeleteObject(document *doc, object *obj)
{
    object **link = &doc->first, *other;
    while (*link && *link != obj)
        link = &(*link)->next;
    if (!*link)
        return;
    *link = obj->next;
    for (other = doc->first; other; other = other->next)
        if (other->group == obj)
            other->group = NULL;
    if (doc->focus == obj)
        doc->focus = NULL;
    if (doc->clicked == obj)
        doc->clicked = NULL;
    free(obj->text);
    free(obj->points);
    free(obj);
}
ORDINAL(2034, VpeDeleteObject)

/* ---- Polylines and polygons: objects holding up to size points ---- */

static object *add_points(document *doc, enum kind kind, int size)
{
    object *obj = add_object(doc, kind, 0, 0, 0, 0);
    obj->size = size > 0 ? size : 0;
    obj->points = calloc((size_t)obj->size * 2 + 1, sizeof(double));
    return obj;
}

static void add_point(object *obj, double x, double y)
{
    if (obj->count == obj->size)
        return;
    obj->points[2 * obj->count] = x;
    obj->points[2 * obj->count++ + 1] = y;
}

object *VpePolyLine(document *doc, int size) { return add_points(doc, POLYLINE, size); }
ORDINAL(84, VpePolyLine)

void VpeAddPolyPoint(document *doc, object *polyline, double x, double y) { (void)doc; add_point(polyline, x, y); }
ORDINAL(85, VpeAddPolyPoint)

object *VpePolygon(document *doc, int size) { return add_points(doc, POLYGON, size); }
ORDINAL(86, VpePolygon)

void VpeAddPolygonPoint(document *doc, object *polygon, double x, double y) { (void)doc; add_point(polygon, x, y); }
ORDINAL(87, VpeAddPolygonPoint)

/* ---- Bookmarks ---- */

bookmark *VpeAddBookmark(document *doc, bookmark *parent, const char *title)
{
    bookmark *mark = calloc(1, sizeof(bookmark));
    mark->parent = parent;
    mark->title = copy(title);
    mark->next = doc->bookmarks;
    doc->bookmarks = mark;
    return mark;
}
ORDINAL(234, VpeAddBookmark)

/* ---- Memory streams ---- */

typedef struct stream {
    unsigned char *data;
    int size, capacity, chunk, position, state;
} stream;

stream *VpeCreateMemoryStream(document *doc, int chunk_size)
{
    stream *s = calloc(1, sizeof(stream));
    (void)doc;
    s->chunk = chunk_size > 0 ? chunk_size : 4096;
    s->state = 1;
    return s;
}
ORDINAL(1146, VpeCreateMemoryStream)

int VpeStreamRead(stream *s, unsigned char *buffer, int size)
{
    int count = size < s->size - s->position ? size : s->size - s->position;
    if (count < 0)
        count = 0;
    memcpy(buffer, s->data + s->position, (size_t)count);
    s->position += count;
    return count;
}
ORDINAL(1147, VpeStreamRead)

int VpeStreamWrite(stream *s, const unsigned char *buffer, int size)
{
    if (size < 0)
        return 0;
    if (s->position + size > s->capacity) {
        int capacity = (s->position + size + s->chunk - 1) / s->chunk * s->chunk;
        unsigned char *data = realloc(s->data, (size_t)capacity);
        if (!data)
            return s->state = 0;
        s->data = data;
        s->capacity = capacity;
    }
    memcpy(s->data + s->position, buffer, (size_t)size);
    s->position += size;
    if (s->position > s->size)
        s->size = s->position;
    return size;
}
ORDINAL(1148, VpeStreamWrite)

int VpeGetStreamSize(stream *s) { return s->size; }
ORDINAL(1149, VpeGetStreamSize)

int VpeStreamIsEof(stream *s) { return s->position >= s->size; }
ORDINAL(1150, VpeStreamIsEof)

/* 1 while the stream is good; a seek outside it fails and leaves the position as it was. */
int VpeGetStreamState(stream *s) { return s->state; }
ORDINAL(1151, VpeGetStreamState)

int VpeGetStreamPosition(stream *s) { return s->position; }
ORDINAL(1152, VpeGetStreamPosition)

static void seek(stream *s, long position)
{
    s->state = position >= 0 && position <= s->size;
    if (s->state)
        s->position = (int)position;
}

void VpeStreamSeek(stream *s, int position) { seek(s, position); }
ORDINAL(1153, VpeStreamSeek)

void VpeStreamSeekEnd(stream *s, int position) { seek(s, (long)s->size + position); }
ORDINAL(1154, VpeStreamSeekEnd)

void VpeStreamSeekRel(stream *s, int offset) { seek(s, (long)s->position + offset); }
ORDINAL(1155, VpeStreamSeekRel)

void VpeCloseStream(stream *s)
{
    free(s->data);
    free(s);
}
ORDINAL(1156, VpeCloseStream)

/* ---- Chart data: the values of each column (series), its labels, titles and styles ---- */

typedef struct strings {
    char **items;
    int count;
} strings;

static void append(strings *list, const char *text)
{
    list->items = realloc(list->items, (size_t)(list->count + 1) * sizeof(char *));
    list->items[list->count++] = copy(text);
}

typedef struct column {
    double *values; /* a gap is NAN */
    int count, color, line_style, hatch_style, point_type;
} column;

typedef struct chart {
    column *columns;
    int column_count, rows;
    strings legends, x_labels, y_labels;
    char *x_axis_title, *y_axis_title;
    double minimum, maximum;
} chart;

void VpeChartDataAddColumn(document *doc, chart *data)
{
    (void)doc;
    data->columns = realloc(data->columns, (size_t)(data->column_count + 1) * sizeof(column));
    memset(&data->columns[data->column_count++], 0, sizeof(column));
}
ORDINAL(1031, VpeChartDataAddColumn)

chart *VpeChartDataCreate(document *doc, int columns, int rows)
{
    chart *data = calloc(1, sizeof(chart));
    data->rows = rows;
    while (data->column_count < columns)
        VpeChartDataAddColumn(doc, data);
    return data;
}
ORDINAL(1029, VpeChartDataCreate)

void VpeChartDataAddRow(document *doc, chart *data) { (void)doc; data->rows++; }
ORDINAL(1030, VpeChartDataAddRow)

static column *column_of(chart *data, int number)
{
    return number >= 0 && number < data->column_count ? &data->columns[number] : NULL;
}

void VpeChartDataAddValue(document *doc, chart *data, int number, double value)
{
    column *c = column_of(data, number);
    (void)doc;
    if (!c)
        return;
    c->values = realloc(c->values, (size_t)(c->count + 1) * sizeof(double));
    c->values[c->count++] = value;
}
ORDINAL(1032, VpeChartDataAddValue)

void VpeChartDataAddGap(document *doc, chart *data, int number) { VpeChartDataAddValue(doc, data, number, NAN); }
ORDINAL(1033, VpeChartDataAddGap)

void VpeChartDataAddLegend(document *doc, chart *data, const char *legend) { (void)doc; append(&data->legends, legend); }
ORDINAL(1034, VpeChartDataAddLegend)

void VpeChartDataAddXLabel(document *doc, chart *data, const char *label) { (void)doc; append(&data->x_labels, label); }
ORDINAL(1035, VpeChartDataAddXLabel)

void VpeChartDataAddYLabel(document *doc, chart *data, const char *label) { (void)doc; append(&data->y_labels, label); }
ORDINAL(1036, VpeChartDataAddYLabel)

void VpeChartDataSetXAxisTitle(document *doc, chart *data, const char *title)
{
    (void)doc;
    free(data->x_axis_title);
    data->x_axis_title = copy(title);
}
ORDINAL(1037, VpeChartDataSetXAxisTitle)

void VpeChartDataSetYAxisTitle(document *doc, chart *data, const char *title)
{
    (void)doc;
    free(data->y_axis_title);
    data->y_axis_title = copy(title);
}
ORDINAL(1038, VpeChartDataSetYAxisTitle)

#define COLUMN_STYLE(function, ordinal, field) \
    void function(document *doc, chart *data, int number, int value) \
    { \
        column *c = column_of(data, number); \
        (void)doc; \
        if (c) \
            c->field = value; \
    } \
    ORDINAL(ordinal, function)

COLUMN_STYLE(VpeChartDataSetColor, 1039, color)
COLUMN_STYLE(VpeChartDataSetLineStyle, 1040, line_style)
COLUMN_STYLE(VpeChartDataSetHatchStyle, 1041, hatch_style)
COLUMN_STYLE(VpeChartDataSetPointType, 1042, point_type)

void VpeChartDataSetMaximum(document *doc, chart *data, double maximum) { (void)doc; data->maximum = maximum; }
ORDINAL(1043, VpeChartDataSetMaximum)

void VpeChartDataSetMinimum(document *doc, chart *data, double minimum) { (void)doc; data->minimum = minimum; }
ORDINAL(1044, VpeChartDataSetMinimum)

/* ---- Text blocks, measured plainly: each character CHAR_WIDTH wide, each line LINE_HEIGHT high,
 * lines broken at line ends and wherever the block's width is full ---- */

#define CHAR_WIDTH 0.2
#define LINE_HEIGHT 0.5

typedef struct text_block {
    char *text;
    double width;
} text_block;

/* Counts the characters (not bytes) of each line of the text, calling back for each. */
static void for_each_line(const char *text, void (*line)(int characters, void *state), void *state)
{
    int characters = 0;
    for (; *text; text++)
        if (*text == '\n') {
            line(characters, state);
            characters = 0;
        } else if ((*text & 0xC0) != 0x80)
            characters++;
    line(characters, state);
}

static void widest(int characters, void *state)
{
    double *width = state;
    if (characters * CHAR_WIDTH > *width)
        *width = characters * CHAR_WIDTH;
}

typedef struct { double width; int lines; } wrap;

static void count_lines(int characters, void *state)
{
    wrap *w = state;
    int per_line = (int)(w->width / CHAR_WIDTH + 1e-9);
    w->lines += per_line < 1 || characters <= per_line ? 1 : (characters + per_line - 1) / per_line;
}

text_block *VpeCreateTextBlock(document *doc, const char *text)
{
    text_block *block = calloc(1, sizeof(text_block));
    (void)doc;
    block->text = strdup(text ? text : "");
    for_each_line(block->text, widest, &block->width);
    return block;
}
ORDINAL(262, VpeCreateTextBlock)

int VpeTextBlockHasText(text_block *block) { return block->text[0] != 0; }
ORDINAL(263, VpeTextBlockHasText)

double VpeTextBlockGetWidth(text_block *block) { return block->width; }
ORDINAL(264, VpeTextBlockGetWidth)

void VpeTextBlockSetWidth(text_block *block, double width) { block->width = width; }
ORDINAL(265, VpeTextBlockSetWidth)

int VpeTextBlockGetLineCount(text_block *block)
{
    wrap w = {block->width, 0};
    if (!block->text[0])
        return 0;
    for_each_line(block->text, count_lines, &w);
    return w.lines;
}
ORDINAL(267, VpeTextBlockGetLineCount)

double VpeTextBlockGetHeight(text_block *block) { return VpeTextBlockGetLineCount(block) * LINE_HEIGHT; }
ORDINAL(266, VpeTextBlockGetHeight)

/* The height of the lines first to first + count - 1 that the block has. */
double VpeTextBlockGetRangeHeight(text_block *block, int first, int count)
{
    int lines = VpeTextBlockGetLineCount(block), last = first + count;
    if (first < 0)
        first = 0;
    if (last > lines)
        last = lines;
    return last > first ? (last - first) * LINE_HEIGHT : 0;
}
ORDINAL(268, VpeTextBlockGetRangeHeight)

void VpeTextBlockReset(text_block *block) { block->text[0] = 0; }
ORDINAL(269, VpeTextBlockReset)

void VpeTextBlockRelease(text_block *block)
{
    free(block->text);
    free(block);
}
ORDINAL(270, VpeTextBlockRelease)

/* ---- Templates ---- */

template *VpeLoadTemplate(document *doc, const char *file_name)
{
    template *tpl;
    FILE *file = fopen(file_name, "rb");
    if (!file)
        return NULL;
    fclose(file);
    tpl = calloc(1, sizeof(template));
    tpl->file_name = copy(file_name);
    tpl->next = doc->templates;
    doc->templates = tpl;
    return tpl;
}
ORDINAL(2000, VpeLoadTemplate)

void VpeUseTemplateSettings(document *doc, template *tpl, int page)
{
    doc->settings_template = tpl;
    doc->settings_page = page;
}
ORDINAL(2002, VpeUseTemplateSettings)

void VpeUseTemplateMargins(document *doc, template *tpl, int page)
{
    doc->margins_template = tpl;
    doc->margins_page = page;
}
ORDINAL(2003, VpeUseTemplateMargins)

/* ---- Win32 calls of the control ---- */

/* Registered messages are numbered from 0xC000, the same name always giving the same number. */
unsigned int RegisterWindowMessage(const char *name)
{
    static char **names;
    static unsigned int count;
    unsigned int i;
    for (i = 0; i < count; i++)
        if (strcmp(names[i], name) == 0)
            return 0xC000 + i;
    names = realloc(names, (count + 1) * sizeof(char *));
    names[count] = strdup(name);
    return 0xC000 + count++;
}

/* Converts UTF-16 text to the code page, characters it lacks becoming look-alikes or '?'. A length
 * of -1 converts up to and including the terminating null. Returns the bytes written, or with an
 * output size of 0 the bytes needed; 0 on failure. */
int WideCharToMultiByte(unsigned int code_page, unsigned int flags, const uint16_t *wide, int wide_length,
                        char *out, int out_size, const char *default_char, int *used_default_char)
{
    char to[32], scratch[4096];
    size_t in_left, out_left, counted = 0;
    char *in = (char *)wide, *next = out_size ? out : scratch;
    iconv_t cd;
    (void)flags, (void)default_char, (void)used_default_char;
    if (wide_length < 0)
        for (wide_length = 1; wide[wide_length - 1]; wide_length++)
            ;
    snprintf(to, sizeof to, code_page == 65001 ? "UTF-8" : "CP%u//TRANSLIT", code_page);
    cd = iconv_open(to, "UTF-16LE");
    if (cd == (iconv_t)-1)
        return 0;
    in_left = (size_t)wide_length * 2;
    out_left = out_size ? (size_t)out_size : sizeof scratch;
    while (in_left && iconv(cd, &in, &in_left, &next, &out_left) == (size_t)-1) {
        if (errno == E2BIG && !out_size) { /* only counting: the scratch buffer is used again */
            counted += (size_t)(next - scratch), next = scratch, out_left = sizeof scratch;
            continue;
        }
        if (errno != EILSEQ || !out_left)
            break;
        *next++ = '?', out_left--; /* a character that cannot be converted at all */
        in += 2, in_left -= 2;
    }
    iconv_close(cd);
    return in_left ? 0 : (int)(counted + (size_t)(next - (out_size ? out : scratch)));
}

typedef struct { unsigned int charset, code_page, font_signature[6]; } CHARSETINFO;

/* With flag 1 (TCI_SRCCHARSET) finds the ANSI code page of a GDI character set. */
int TranslateCharsetInfo(unsigned int source, CHARSETINFO *info, unsigned int flags)
{
    static const unsigned int table[][2] = {
        {0, 1252}, {128, 932}, {129, 949}, {130, 1361}, {134, 936}, {136, 950}, {161, 1253}, {162, 1254},
        {163, 1258}, {177, 1255}, {178, 1256}, {186, 1257}, {204, 1251}, {222, 874}, {238, 1250},
    };
    size_t i;
    if (flags != 1)
        return 0;
    for (i = 0; i < sizeof table / sizeof table[0]; i++)
        if (table[i][0] == source) {
            info->charset = source;
            info->code_page = table[i][1];
            return 1;
        }
    return 0;
}
